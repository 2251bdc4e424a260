''' <summary>
''' Shows the program's assembly name and version in one label, on two lines, when the form loads.
''' </summary>
Public Class frmInfo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Program As Reflection.AssemblyName = GetType(frmInfo).Assembly.GetName()
        lblInfo.Text = Program.Name & vbCrLf & "Version " & Program.Version.ToString()
    End Sub
End Class
