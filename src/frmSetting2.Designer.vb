Option Strict Off
Option Explicit On
Partial Class frmSetting2
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents cboKey As System.Windows.Forms.ComboBox
	Friend WithEvents cboType As System.Windows.Forms.ComboBox
	Friend WithEvents cboVKey As System.Windows.Forms.ComboBox
	Friend WithEvents cmdBrowse As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents diaOpen As System.Windows.Forms.OpenFileDialog
	Friend WithEvents radLayer1 As System.Windows.Forms.RadioButton
	Friend WithEvents radLayer2 As System.Windows.Forms.RadioButton
	Friend WithEvents radLayer3 As System.Windows.Forms.RadioButton
    Friend WithEvents txtAppPara As System.Windows.Forms.TextBox
    Friend WithEvents txtAppPath As System.Windows.Forms.TextBox
    Friend WithEvents txtDesciption As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents cmdDefault As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetting2))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtDesciption = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtAppPara = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.txtAppPath = New System.Windows.Forms.TextBox
        Me.cboVKey = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.cboKey = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.radLayer1 = New System.Windows.Forms.RadioButton
        Me.radLayer2 = New System.Windows.Forms.RadioButton
        Me.radLayer3 = New System.Windows.Forms.RadioButton
        Me.diaOpen = New System.Windows.Forms.OpenFileDialog
        Me.cmdDefault = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(40, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(314, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(128, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Layer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDesciption)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Controls.Add(Me.txtAppPara)
        Me.GroupBox1.Controls.Add(Me.cmdBrowse)
        Me.GroupBox1.Controls.Add(Me.txtAppPath)
        Me.GroupBox1.Controls.Add(Me.cboVKey)
        Me.GroupBox1.Controls.Add(Me.cboType)
        Me.GroupBox1.Controls.Add(Me.cboKey)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 304)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Key Setting"
        '
        'txtDesciption
        '
        Me.txtDesciption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesciption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesciption.Location = New System.Drawing.Point(104, 264)
        Me.txtDesciption.Name = "txtDesciption"
        Me.txtDesciption.Size = New System.Drawing.Size(208, 20)
        Me.txtDesciption.TabIndex = 24
        Me.txtDesciption.Text = ""
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 264)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 23)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Desciption"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(320, 264)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(64, 27)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.Text = "Save"
        '
        'txtAppPara
        '
        Me.txtAppPara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAppPara.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAppPara.Location = New System.Drawing.Point(104, 232)
        Me.txtAppPara.Name = "txtAppPara"
        Me.txtAppPara.Size = New System.Drawing.Size(208, 20)
        Me.txtAppPara.TabIndex = 21
        Me.txtAppPara.Text = ""
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.Location = New System.Drawing.Point(320, 200)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(64, 27)
        Me.cmdBrowse.TabIndex = 20
        Me.cmdBrowse.Text = "Browse"
        '
        'txtAppPath
        '
        Me.txtAppPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAppPath.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAppPath.Location = New System.Drawing.Point(104, 200)
        Me.txtAppPath.Name = "txtAppPath"
        Me.txtAppPath.Size = New System.Drawing.Size(208, 20)
        Me.txtAppPath.TabIndex = 19
        Me.txtAppPath.Text = ""
        '
        'cboVKey
        '
        Me.cboVKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVKey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVKey.Location = New System.Drawing.Point(104, 168)
        Me.cboVKey.Name = "cboVKey"
        Me.cboVKey.Size = New System.Drawing.Size(208, 22)
        Me.cboVKey.TabIndex = 18
        '
        'cboType
        '
        Me.cboType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.Items.AddRange(New Object() {"Execute Application", "Virsual Key"})
        Me.cboType.Location = New System.Drawing.Point(104, 136)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(160, 22)
        Me.cboType.TabIndex = 13
        '
        'cboKey
        '
        Me.cboKey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboKey.Items.AddRange(New Object() {"Key 2", "Key 3", "Key 4", "Key 5", "Key 6", "Key Left", "Key Up", "Key Down", "Key Right"})
        Me.cboKey.Location = New System.Drawing.Point(104, 104)
        Me.cboKey.Name = "cboKey"
        Me.cboKey.Size = New System.Drawing.Size(160, 22)
        Me.cboKey.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 232)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 23)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Parameters"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Application"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Virtual Key"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Action Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Key"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radLayer1
        '
        Me.radLayer1.Appearance = System.Windows.Forms.Appearance.Button
        Me.radLayer1.BackColor = System.Drawing.Color.Gold
        Me.radLayer1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radLayer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radLayer1.Location = New System.Drawing.Point(184, 8)
        Me.radLayer1.Name = "radLayer1"
        Me.radLayer1.Size = New System.Drawing.Size(32, 32)
        Me.radLayer1.TabIndex = 5
        Me.radLayer1.Tag = "1"
        Me.radLayer1.Text = "1"
        Me.radLayer1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radLayer2
        '
        Me.radLayer2.Appearance = System.Windows.Forms.Appearance.Button
        Me.radLayer2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radLayer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radLayer2.Location = New System.Drawing.Point(216, 8)
        Me.radLayer2.Name = "radLayer2"
        Me.radLayer2.Size = New System.Drawing.Size(32, 32)
        Me.radLayer2.TabIndex = 6
        Me.radLayer2.Tag = "2"
        Me.radLayer2.Text = "2"
        Me.radLayer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radLayer3
        '
        Me.radLayer3.Appearance = System.Windows.Forms.Appearance.Button
        Me.radLayer3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radLayer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radLayer3.Location = New System.Drawing.Point(248, 8)
        Me.radLayer3.Name = "radLayer3"
        Me.radLayer3.Size = New System.Drawing.Size(32, 32)
        Me.radLayer3.TabIndex = 7
        Me.radLayer3.Tag = "3"
        Me.radLayer3.Text = "3"
        Me.radLayer3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'diaOpen
        '
        Me.diaOpen.Filter = "EXE執行檔|*.exe"
        '
        'cmdDefault
        '
        Me.cmdDefault.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDefault.Location = New System.Drawing.Point(296, 352)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.Size = New System.Drawing.Size(104, 27)
        Me.cmdDefault.TabIndex = 25
        Me.cmdDefault.Text = "Load Default"
        '
        'frmSetting2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(418, 391)
        Me.Controls.Add(Me.radLayer3)
        Me.Controls.Add(Me.radLayer2)
        Me.Controls.Add(Me.radLayer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdDefault)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
