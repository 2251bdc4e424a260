Partial Class frmHotKeyMain
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents picMenuIcon1 As System.Windows.Forms.PictureBox
    Friend WithEvents picMenuIcon2 As System.Windows.Forms.PictureBox
    Friend WithEvents picMenuIcon3 As System.Windows.Forms.PictureBox
    Friend WithEvents picLRIcon1 As System.Windows.Forms.PictureBox
    Friend WithEvents picUPIcon1 As System.Windows.Forms.PictureBox
    Friend WithEvents picUPIcon2 As System.Windows.Forms.PictureBox
    Friend WithEvents picLRIcon2 As System.Windows.Forms.PictureBox
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents picMenuIcon6 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picMenuIcon5 As System.Windows.Forms.PictureBox
    Friend WithEvents picMenuIcon4 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHotKeyMain))
        Me.picMenuIcon1 = New System.Windows.Forms.PictureBox
        Me.picMenuIcon2 = New System.Windows.Forms.PictureBox
        Me.picMenuIcon3 = New System.Windows.Forms.PictureBox
        Me.picLRIcon1 = New System.Windows.Forms.PictureBox
        Me.picUPIcon1 = New System.Windows.Forms.PictureBox
        Me.picUPIcon2 = New System.Windows.Forms.PictureBox
        Me.picLRIcon2 = New System.Windows.Forms.PictureBox
        Me.picMenuIcon4 = New System.Windows.Forms.PictureBox
        Me.picMenuIcon5 = New System.Windows.Forms.PictureBox
        Me.picMenuIcon6 = New System.Windows.Forms.PictureBox
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picMenuIcon1
        '
        Me.picMenuIcon1.BackColor = System.Drawing.Color.Transparent
        Me.picMenuIcon1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuIcon1.Location = New System.Drawing.Point(20, 12)
        Me.picMenuIcon1.Name = "picMenuIcon1"
        Me.picMenuIcon1.Size = New System.Drawing.Size(40, 40)
        Me.picMenuIcon1.TabIndex = 0
        Me.picMenuIcon1.TabStop = False
        Me.picMenuIcon1.Tag = "0"
        Me.myToolTip.SetToolTip(Me.picMenuIcon1, "Change Level")
        '
        'picMenuIcon2
        '
        Me.picMenuIcon2.BackColor = System.Drawing.Color.Transparent
        Me.picMenuIcon2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuIcon2.Location = New System.Drawing.Point(100, 20)
        Me.picMenuIcon2.Name = "picMenuIcon2"
        Me.picMenuIcon2.Size = New System.Drawing.Size(40, 40)
        Me.picMenuIcon2.TabIndex = 0
        Me.picMenuIcon2.TabStop = False
        Me.picMenuIcon2.Tag = "1"
        '
        'picMenuIcon3
        '
        Me.picMenuIcon3.BackColor = System.Drawing.Color.Transparent
        Me.picMenuIcon3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuIcon3.Location = New System.Drawing.Point(180, 24)
        Me.picMenuIcon3.Name = "picMenuIcon3"
        Me.picMenuIcon3.Size = New System.Drawing.Size(40, 40)
        Me.picMenuIcon3.TabIndex = 0
        Me.picMenuIcon3.TabStop = False
        Me.picMenuIcon3.Tag = "2"
        '
        'picLRIcon1
        '
        Me.picLRIcon1.BackColor = System.Drawing.Color.Transparent
        Me.picLRIcon1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLRIcon1.Location = New System.Drawing.Point(276, 28)
        Me.picLRIcon1.Name = "picLRIcon1"
        Me.picLRIcon1.Size = New System.Drawing.Size(69, 25)
        Me.picLRIcon1.TabIndex = 0
        Me.picLRIcon1.TabStop = False
        Me.picLRIcon1.Tag = "0"
        '
        'picUPIcon1
        '
        Me.picUPIcon1.BackColor = System.Drawing.Color.Transparent
        Me.picUPIcon1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picUPIcon1.Location = New System.Drawing.Point(360, 12)
        Me.picUPIcon1.Name = "picUPIcon1"
        Me.picUPIcon1.Size = New System.Drawing.Size(76, 26)
        Me.picUPIcon1.TabIndex = 0
        Me.picUPIcon1.TabStop = False
        Me.picUPIcon1.Tag = "0"
        '
        'picUPIcon2
        '
        Me.picUPIcon2.BackColor = System.Drawing.Color.Transparent
        Me.picUPIcon2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picUPIcon2.Location = New System.Drawing.Point(360, 40)
        Me.picUPIcon2.Name = "picUPIcon2"
        Me.picUPIcon2.Size = New System.Drawing.Size(76, 26)
        Me.picUPIcon2.TabIndex = 0
        Me.picUPIcon2.TabStop = False
        Me.picUPIcon2.Tag = "1"
        '
        'picLRIcon2
        '
        Me.picLRIcon2.BackColor = System.Drawing.Color.Transparent
        Me.picLRIcon2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLRIcon2.Location = New System.Drawing.Point(448, 28)
        Me.picLRIcon2.Name = "picLRIcon2"
        Me.picLRIcon2.Size = New System.Drawing.Size(69, 25)
        Me.picLRIcon2.TabIndex = 0
        Me.picLRIcon2.TabStop = False
        Me.picLRIcon2.Tag = "1"
        '
        'picMenuIcon4
        '
        Me.picMenuIcon4.BackColor = System.Drawing.Color.Transparent
        Me.picMenuIcon4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuIcon4.Location = New System.Drawing.Point(576, 28)
        Me.picMenuIcon4.Name = "picMenuIcon4"
        Me.picMenuIcon4.Size = New System.Drawing.Size(40, 40)
        Me.picMenuIcon4.TabIndex = 0
        Me.picMenuIcon4.TabStop = False
        Me.picMenuIcon4.Tag = "3"
        '
        'picMenuIcon5
        '
        Me.picMenuIcon5.BackColor = System.Drawing.Color.Transparent
        Me.picMenuIcon5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuIcon5.Location = New System.Drawing.Point(656, 20)
        Me.picMenuIcon5.Name = "picMenuIcon5"
        Me.picMenuIcon5.Size = New System.Drawing.Size(40, 40)
        Me.picMenuIcon5.TabIndex = 0
        Me.picMenuIcon5.TabStop = False
        Me.picMenuIcon5.Tag = "4"
        '
        'picMenuIcon6
        '
        Me.picMenuIcon6.BackColor = System.Drawing.Color.Transparent
        Me.picMenuIcon6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenuIcon6.Location = New System.Drawing.Point(732, 12)
        Me.picMenuIcon6.Name = "picMenuIcon6"
        Me.picMenuIcon6.Size = New System.Drawing.Size(40, 40)
        Me.picMenuIcon6.TabIndex = 0
        Me.picMenuIcon6.TabStop = False
        Me.picMenuIcon6.Tag = "5"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.picUPIcon2)
        Me.Panel1.Controls.Add(Me.picLRIcon2)
        Me.Panel1.Controls.Add(Me.picMenuIcon4)
        Me.Panel1.Controls.Add(Me.picMenuIcon5)
        Me.Panel1.Controls.Add(Me.picMenuIcon6)
        Me.Panel1.Controls.Add(Me.picMenuIcon1)
        Me.Panel1.Controls.Add(Me.picMenuIcon2)
        Me.Panel1.Controls.Add(Me.picMenuIcon3)
        Me.Panel1.Controls.Add(Me.picLRIcon1)
        Me.Panel1.Controls.Add(Me.picUPIcon1)
        Me.Panel1.Font = New System.Drawing.Font("新細明體", 9, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(796, 80)
        Me.Panel1.TabIndex = 1
        '
        'frmHotKeyMain
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleBaseSize = New System.Drawing.Size(4, 11)
        Me.ClientSize = New System.Drawing.Size(794, 71)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("新細明體", 9, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmHotKeyMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hot Key Utility"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
