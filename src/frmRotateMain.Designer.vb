Partial Class frmRotateMain
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents picRotate1 As System.Windows.Forms.PictureBox
    Friend WithEvents picRotate2 As System.Windows.Forms.PictureBox
    Friend WithEvents picRotate3 As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.picRotate1 = New System.Windows.Forms.PictureBox
        Me.picRotate2 = New System.Windows.Forms.PictureBox
        Me.picRotate3 = New System.Windows.Forms.PictureBox
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'picRotate1
        '
        Me.picRotate1.BackColor = System.Drawing.Color.Transparent
        Me.picRotate1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRotate1.Location = New System.Drawing.Point(12, 12)
        Me.picRotate1.Name = "picRotate1"
        Me.picRotate1.Size = New System.Drawing.Size(60, 60)
        Me.picRotate1.TabIndex = 0
        Me.picRotate1.TabStop = False
        Me.picRotate1.Tag = "0"
        '
        'picRotate2
        '
        Me.picRotate2.BackColor = System.Drawing.Color.Transparent
        Me.picRotate2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRotate2.Location = New System.Drawing.Point(84, 12)
        Me.picRotate2.Name = "picRotate2"
        Me.picRotate2.Size = New System.Drawing.Size(60, 60)
        Me.picRotate2.TabIndex = 0
        Me.picRotate2.TabStop = False
        Me.picRotate2.Tag = "1"
        '
        'picRotate3
        '
        Me.picRotate3.BackColor = System.Drawing.Color.Transparent
        Me.picRotate3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRotate3.Location = New System.Drawing.Point(156, 12)
        Me.picRotate3.Name = "picRotate3"
        Me.picRotate3.Size = New System.Drawing.Size(60, 60)
        Me.picRotate3.TabIndex = 0
        Me.picRotate3.TabStop = False
        Me.picRotate3.Tag = "2"
        '
        'picInfo
        '
        Me.picInfo.BackColor = System.Drawing.Color.Transparent
        Me.picInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfo.Location = New System.Drawing.Point(228, 18)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(48, 48)
        Me.picInfo.TabIndex = 0
        Me.picInfo.TabStop = False
        '
        'frmRotateMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(4, 11)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(288, 84)
        Me.Controls.Add(Me.picRotate1)
        Me.Controls.Add(Me.picRotate2)
        Me.Controls.Add(Me.picRotate3)
        Me.Controls.Add(Me.picInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmRotateMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Screen Rotation & Calibrate"
        Me.ResumeLayout(False)

    End Sub

End Class
