' Stand-in for the wireless radio helpers 0.exe (radio off) and 1.exe (radio on), which this
' machine does not have. The build copies this one program under both names; it tells which
' it is by the name it was started under.
Module Radio
    Sub Main()
        If IO.Path.GetFileNameWithoutExtension(Reflection.Assembly.GetEntryAssembly().Location) = "0" Then
            Console.WriteLine("radio: turned the wireless radio off")
        Else
            Console.WriteLine("radio: turned the wireless radio on")
        End If
    End Sub
End Module
