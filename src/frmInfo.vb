Public Class frmInfo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = Application.ProductName & vbCrLf & "Version " & GetType(frmInfo).Assembly.GetName().Version.ToString()
    End Sub
End Class
