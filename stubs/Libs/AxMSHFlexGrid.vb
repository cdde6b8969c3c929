' Stand-in for the ActiveX grid AxMSHierarchicalFlexGridLib.AxMSHFlexGrid (MSHFlexGrid), which Mono
' cannot host. A self-painted grid with one fixed header row and one fixed column, holding text and
' back colour per cell, with only the members the program uses. Widths are in twips (15 per pixel).
Imports System.ComponentModel

Namespace AxMSHierarchicalFlexGridLib

    Public Class AxMSHFlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private Const TwipsPerPixel As Integer = 15
        Private Const DefaultWidth As Integer = 960
        Private Const AlignGeneral As Short = 9

        Private ReadOnly texts As New List(Of String())
        Private ReadOnly backs As New List(Of Color())
        Private ReadOnly widths As New List(Of Integer)
        Private ReadOnly aligns As New List(Of Short)
        Private colCount As Integer
        Private mRow As Integer = 1
        Private mCol As Integer = 1
        Private mMouseRow As Integer
        Private mMouseCol As Integer
        Private mRedraw As Boolean = True
        Private topRow As Integer = 1
        Private leftCol As Integer = 1
        Private ReadOnly vBar As New VScrollBar
        Private ReadOnly hBar As New HScrollBar

        Public Event ClickEvent As EventHandler
        Public Event DblClick As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            vBar.Visible = False
            hBar.Visible = False
            AddHandler vBar.ValueChanged, Sub() ScrollTo(vBar.Value, leftCol)
            AddHandler hBar.ValueChanged, Sub() ScrollTo(topRow, hBar.Value)
            Controls.Add(vBar)
            Controls.Add(hBar)
            Cols = 2
            Rows = 2
        End Sub

        Public Property Rows As Integer
            Get
                Return texts.Count
            End Get
            Set(ByVal value As Integer)
                While texts.Count > value
                    texts.RemoveAt(texts.Count - 1)
                    backs.RemoveAt(backs.Count - 1)
                End While
                While texts.Count < value
                    texts.Add(New String(colCount - 1) {})
                    backs.Add(New Color(colCount - 1) {})
                End While
                mRow = Math.Min(mRow, Math.Max(value - 1, 0))
                Changed(True)
            End Set
        End Property

        ''' <summary>Column count.</summary>
        Public Property Cols As Integer
            Get
                Return colCount
            End Get
            Set(ByVal value As Integer)
                colCount = value
                For r As Integer = 0 To texts.Count - 1
                    Dim t As String() = texts(r), b As Color() = backs(r)
                    Array.Resize(t, value)
                    Array.Resize(b, value)
                    texts(r) = t
                    backs(r) = b
                Next
                While widths.Count > value
                    widths.RemoveAt(widths.Count - 1)
                    aligns.RemoveAt(aligns.Count - 1)
                End While
                While widths.Count < value
                    widths.Add(DefaultWidth)
                    aligns.Add(AlignGeneral)
                End While
                mCol = Math.Min(mCol, Math.Max(value - 1, 0))
                Changed(True)
            End Set
        End Property

        Private Function ColIndex(ByVal index As Integer) As Integer
            If index < 0 OrElse index >= colCount Then Throw New ArgumentOutOfRangeException("Col", index, "Invalid column value")
            Return index
        End Function

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= texts.Count Then Throw New ArgumentOutOfRangeException("Row", value, "Invalid row value")
                mRow = value
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                mCol = ColIndex(value)
            End Set
        End Property

        ''' <summary>Text of the current cell (Row, Col).</summary>
        Public Shadows Property Text As String
            Get
                Return If(texts(mRow)(mCol), "")
            End Get
            Set(ByVal value As String)
                texts(mRow)(mCol) = value
                Changed(False)
            End Set
        End Property

        ''' <summary>Back colour of the current cell; Color.Empty until one is set.</summary>
        Public Property CellBackColor As Color
            Get
                Return backs(mRow)(mCol)
            End Get
            Set(ByVal value As Color)
                backs(mRow)(mCol) = value
                Changed(False)
            End Set
        End Property

        Public Property ColWidth(ByVal index As Integer) As Integer
            Get
                Return widths(ColIndex(index))
            End Get
            Set(ByVal value As Integer)
                widths(ColIndex(index)) = value
                Changed(True)
            End Set
        End Property

        ''' <summary>0-2 left, 3-5 centre, 6-8 right (top, centre, bottom each); 9 general (left).</summary>
        Public Property ColAlignment(ByVal index As Integer) As Short
            Get
                Return aligns(ColIndex(index))
            End Get
            Set(ByVal value As Short)
                aligns(ColIndex(index)) = value
                Changed(False)
            End Set
        End Property

        Public ReadOnly Property MouseRow As Integer
            Get
                Return mMouseRow
            End Get
        End Property

        Public ReadOnly Property MouseCol As Integer
            Get
                Return mMouseCol
            End Get
        End Property

        ''' <summary>While False, changes are not painted; setting it True repaints.</summary>
        Public Property Redraw As Boolean
            Get
                Return mRedraw
            End Get
            Set(ByVal value As Boolean)
                mRedraw = value
                Changed(True)
            End Set
        End Property

        Public Property DataSource As Object

        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Function RowHeight() As Integer
            Return Math.Max(16, Font.Height + 3)
        End Function

        Private Function ColPixels(ByVal c As Integer) As Integer
            Return Math.Max(widths(c), 0) \ TwipsPerPixel
        End Function

        ''' <summary>The fixed row/column 0, then the scrollable ones from the first shown.</summary>
        Private Iterator Function Shown(ByVal first As Integer, ByVal count As Integer) As IEnumerable(Of Integer)
            If count > 0 Then Yield 0
            For i As Integer = first To count - 1
                Yield i
            Next
        End Function

        Private Sub Changed(ByVal layout As Boolean)
            If layout Then UpdateScrollBars()
            If mRedraw Then Invalidate()
        End Sub

        Private Sub ScrollTo(ByVal newTop As Integer, ByVal newLeft As Integer)
            If newTop = topRow AndAlso newLeft = leftCol Then Exit Sub
            topRow = newTop
            leftCol = newLeft
            Invalidate()
        End Sub

        Private Sub UpdateScrollBars()
            Dim rh As Integer = RowHeight()
            Dim total As Integer = 0
            For c As Integer = 0 To colCount - 1
                total += ColPixels(c)
            Next
            Dim needV As Boolean = texts.Count > 1 AndAlso texts.Count * rh > ClientSize.Height
            Dim needH As Boolean = colCount > 1 AndAlso total > ClientSize.Width - If(needV, vBar.Width, 0)
            Dim dataHeight As Integer = ClientSize.Height - If(needH, hBar.Height, 0)
            needV = texts.Count > 1 AndAlso texts.Count * rh > dataHeight
            Dim pageRows As Integer = Math.Max(1, dataHeight \ rh - 1)
            Dim lastTop As Integer = Math.Max(1, texts.Count - pageRows)
            Dim newTop As Integer = Math.Min(topRow, lastTop)
            Dim newLeft As Integer = Math.Max(1, Math.Min(leftCol, colCount - 1))

            vBar.Visible = needV
            If needV Then
                vBar.SetBounds(ClientSize.Width - vBar.Width, 0, vBar.Width, dataHeight)
                vBar.Minimum = 1
                vBar.Maximum = texts.Count - 1
                vBar.LargeChange = pageRows
                vBar.Value = newTop
            End If
            hBar.Visible = needH
            If needH Then
                hBar.SetBounds(0, dataHeight, ClientSize.Width - If(needV, vBar.Width, 0), hBar.Height)
                hBar.Minimum = 1
                hBar.Maximum = colCount - 1
                hBar.LargeChange = 1
                hBar.Value = newLeft
            End If
            ScrollTo(If(needV, newTop, 1), If(needH, newLeft, 1))
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            If texts IsNot Nothing Then UpdateScrollBars()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim rh As Integer = RowHeight()
            Dim area As New Rectangle(0, 0, ClientSize.Width - If(vBar.Visible, vBar.Width, 0),
                                      ClientSize.Height - If(hBar.Visible, hBar.Height, 0))
            g.Clear(SystemColors.Control)
            g.SetClip(area)
            g.FillRectangle(SystemBrushes.AppWorkspace, area)
            Dim y As Integer = 0
            Using linePen As New Pen(SystemColors.ControlDark)
                For Each r As Integer In Shown(topRow, texts.Count)
                    If y >= area.Height Then Exit For
                    Dim x As Integer = 0
                    For Each c As Integer In Shown(leftCol, colCount)
                        If x >= area.Width Then Exit For
                        Dim w As Integer = ColPixels(c)
                        If w = 0 Then Continue For
                        Dim cell As New Rectangle(x, y, w, rh)
                        Dim back As Color = backs(r)(c)
                        If back.IsEmpty Then back = If(r = 0 OrElse c = 0, SystemColors.Control, BackColor)
                        Using brush As New SolidBrush(back)
                            g.FillRectangle(brush, cell)
                        End Using
                        TextRenderer.DrawText(g, texts(r)(c), Font, Rectangle.Inflate(cell, -2, 0), ForeColor, AlignFlags(aligns(c)))
                        g.DrawLine(linePen, cell.Right - 1, cell.Top, cell.Right - 1, cell.Bottom - 1)
                        g.DrawLine(linePen, cell.Left, cell.Bottom - 1, cell.Right - 1, cell.Bottom - 1)
                        x += w
                    Next
                    y += rh
                Next
            End Using
            MyBase.OnPaint(e)
        End Sub

        Private Shared Function AlignFlags(ByVal align As Short) As TextFormatFlags
            Dim flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix
            If align = AlignGeneral Then align = 1
            Select Case align \ 3
                Case 1 : flags = flags Or TextFormatFlags.HorizontalCenter
                Case 2 : flags = flags Or TextFormatFlags.Right
            End Select
            Select Case align Mod 3
                Case 1 : flags = flags Or TextFormatFlags.VerticalCenter
                Case 2 : flags = flags Or TextFormatFlags.Bottom
            End Select
            Return flags
        End Function

        ''' <summary>Cell under a point, clamped to the last row and column; True when the point is
        ''' on a scrollable (non-fixed) cell.</summary>
        Private Function HitTest(ByVal pt As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            Dim onCell As Boolean = True
            Dim k As Integer = Math.Max(pt.Y, 0) \ RowHeight()
            r = If(k = 0, 0, topRow + k - 1)
            If r >= texts.Count Then r = texts.Count - 1 : onCell = False
            Dim x As Integer = 0
            c = -1
            For Each i As Integer In Shown(leftCol, colCount)
                c = i
                x += ColPixels(i)
                If pt.X < x Then Exit For
            Next
            If pt.X >= x Then onCell = False
            Return onCell AndAlso r > 0 AndAlso c > 0
        End Function

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            HitTest(e.Location, mMouseRow, mMouseCol)
            MyBase.OnMouseMove(e)
        End Sub

        ''' <summary>A press on a cell makes it the current cell, except with Shift held, where
        ''' Row and Col stay as the anchor of the range.</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            If HitTest(e.Location, mMouseRow, mMouseCol) AndAlso e.Button = MouseButtons.Left AndAlso
               (ModifierKeys And Keys.Shift) = 0 Then
                mRow = mMouseRow
                mCol = mMouseCol
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            HitTest(e.Location, mMouseRow, mMouseCol)
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If vBar.Visible Then
                vBar.Value = Math.Max(vBar.Minimum, Math.Min(vBar.Maximum - vBar.LargeChange + 1, vBar.Value - Math.Sign(e.Delta) * 3))
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
