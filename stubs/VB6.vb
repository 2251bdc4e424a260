' Stand-in for GetPath of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility),
' which this machine does not have. Only what the program calls is here.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
    Public Module ProgramFolder
        ''' <summary>
        ''' The folder of the program, with no separator at its end.
        ''' </summary>
        Public Function GetPath() As String
            Return IO.Path.GetDirectoryName(GetType(ProgramFolder).Assembly.Location)
        End Function
    End Module
End Namespace
