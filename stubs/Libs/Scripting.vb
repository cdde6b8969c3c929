' Stand-in for the COM Scripting Runtime's FileSystemObject/TextStream (scrrun.dll), only the
' members the program uses: reading a text file line by line.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Scripting

    Public Enum IOMode
        ForReading = 1
    End Enum

    Public Enum Tristate
        TristateFalse = 0
    End Enum

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        ''' <summary>Opens a text file for reading; with create set, a missing file is made empty.
        ''' TristateFalse (the default) reads the file as ANSI text.</summary>
        Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading,
                                     Optional ByVal Create As Boolean = False,
                                     Optional ByVal Format As Tristate = Tristate.TristateFalse) As TextStream
            Dim mode As FileMode = If(Create, FileMode.OpenOrCreate, FileMode.Open)
            Return New TextStream(New StreamReader(New FileStream(FileName, mode, FileAccess.Read), Encoding.Default))
        End Function
    End Class

    Public Class TextStream
        Private ReadOnly reader As StreamReader

        Friend Sub New(ByVal reader As StreamReader)
            Me.reader = reader
        End Sub

        ''' <summary>Next line; past the last line it throws, as the original's "Input past end of file".</summary>
        Public Function ReadLine() As String
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Throw New EndOfStreamException("Input past end of file")
            Return line
        End Function

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

End Namespace
