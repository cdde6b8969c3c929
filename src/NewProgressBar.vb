''' <summary>
''' Two progress bars that draw a fill whose width is the control width scaled by Value divided by
''' Maximum. NewProgressBar fills blue over a ProgressBar, but its painting runs only after ad turns
''' on user painting. NewProgressBar2 repaints on every Value change, drawing border, background and
''' ForeColor fill into an offscreen bitmap before copying it to the screen.
''' </summary>
Class NewProgressBar : Inherits ProgressBar

    Public Sub New()
    End Sub

    Public Sub ad()

        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim clearBrush As New SolidBrush(System.Drawing.Color.Blue)
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        ' With Width 200, Value 30 and Maximum 100, the fill is 200 * 0.3 = 60 pixels wide.
        rect.Width = CInt(rect.Width * (Me.Value / Me.Maximum))
        e.Graphics.FillRectangle(clearBrush, rect)
        clearBrush.Dispose()
    End Sub
End Class

Friend Class NewProgressBar2 : Inherits Control
    Public Property Value2 As Integer
    Public Property Value As Integer
        Get
            Return Value2
        End Get
        Set(value As Integer)
            Value2 = value
            Me.Invalidate()
        End Set
    End Property
    Public Property Maximum As Integer
    Public Property TempColor As Color
    ''' <summary>
    ''' Background erasing is skipped, so only the bitmap from OnPaint covers the control.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Using off As Image = New Bitmap(Me.Width, Me.Height)
            Using temp As Graphics = Graphics.FromImage(off)

                Dim p1 As New Pen(Color.Black, 2)
                Dim rec As New Rectangle(0, 0, Me.Width, Me.Height)
                Dim rec2 As New Rectangle(0, 0, Me.Width, Me.Height)

                Dim recpg As New Rectangle(0, 0, Me.Width, Me.Height)
                Dim recpg2 As New Rectangle(0, 0, Me.Width, Me.Height)

                ' Shrinking by one pixel per side turns a 100x20 area into 98x18 at (1,1), keeping
                ' fills inside the black border.
                recpg.Inflate(New Size(-1, -1))
                rec2.Inflate(New Size(-1, -1))
                recpg2.Inflate(New Size(-1, -1))
                Dim samrtBrush As SolidBrush

                ' A zero Value or Maximum skips the division and fills the full inner width in
                ' BackColor, so the bar shows empty.
                If (Me.Value <> 0 And Me.Maximum <> 0) Then
                    recpg.Width = CInt(recpg.Width * (Me.Value / Me.Maximum))
                    recpg2.Width = CInt(recpg2.Width * (Me.Value / Me.Maximum))
                    samrtBrush = New SolidBrush(Me.ForeColor) ' Change Color
                Else
                    samrtBrush = New SolidBrush(Me.BackColor) ' Change Color
                End If

                Dim bgBrush As New SolidBrush(Me.BackColor)
                temp.FillRectangle(bgBrush, 1, 1, rec2.Width, rec2.Height) ' Clean that image
                temp.DrawRectangle(p1, rec)
                temp.DrawRectangle(p1, recpg2)
                ' The fill starts at (1,1) to match the inflated rectangles.
                temp.FillRectangle(samrtBrush, 1, 1, recpg.Width, recpg.Height)
                p1.Dispose()
                samrtBrush.Dispose()
                bgBrush.Dispose()

                e.Graphics.DrawImage(off, 0, 0)
                off.Dispose()

            End Using
        End Using

    End Sub

End Class
