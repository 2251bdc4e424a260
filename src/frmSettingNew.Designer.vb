Partial Class frmSettingNew
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents cmdBrowse1 As System.Windows.Forms.Button
	Friend WithEvents txtAppPath1 As System.Windows.Forms.TextBox
	Friend WithEvents cboVKey1 As System.Windows.Forms.ComboBox
	Friend WithEvents cboType1 As System.Windows.Forms.ComboBox
	Friend WithEvents txtDesciption2 As System.Windows.Forms.TextBox
	Friend WithEvents txtAppPara2 As System.Windows.Forms.TextBox
	Friend WithEvents cmdBrowse2 As System.Windows.Forms.Button
	Friend WithEvents txtAppPath2 As System.Windows.Forms.TextBox
	Friend WithEvents cboVKey2 As System.Windows.Forms.ComboBox
	Friend WithEvents cboType2 As System.Windows.Forms.ComboBox
	Friend WithEvents diaOpen As System.Windows.Forms.OpenFileDialog
	Friend WithEvents txtAppPara1 As System.Windows.Forms.TextBox
	Friend WithEvents txtDesciption1 As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtDesciption1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAppPara1 = New System.Windows.Forms.TextBox
        Me.cmdBrowse1 = New System.Windows.Forms.Button
        Me.txtAppPath1 = New System.Windows.Forms.TextBox
        Me.cboVKey1 = New System.Windows.Forms.ComboBox
        Me.cboType1 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDesciption2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAppPara2 = New System.Windows.Forms.TextBox
        Me.cmdBrowse2 = New System.Windows.Forms.Button
        Me.txtAppPath2 = New System.Windows.Forms.TextBox
        Me.cboType2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboVKey2 = New System.Windows.Forms.ComboBox
        Me.diaOpen = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDesciption1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtAppPara1)
        Me.GroupBox1.Controls.Add(Me.cmdBrowse1)
        Me.GroupBox1.Controls.Add(Me.txtAppPath1)
        Me.GroupBox1.Controls.Add(Me.cboVKey1)
        Me.GroupBox1.Controls.Add(Me.cboType1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 184)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Defined 1"
        '
        'txtDesciption1
        '
        Me.txtDesciption1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesciption1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesciption1.Location = New System.Drawing.Point(96, 152)
        Me.txtDesciption1.Name = "txtDesciption1"
        Me.txtDesciption1.Size = New System.Drawing.Size(160, 20)
        Me.txtDesciption1.TabIndex = 24
        Me.txtDesciption1.Text = ""
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 23)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Desciption"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAppPara1
        '
        Me.txtAppPara1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAppPara1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAppPara1.Location = New System.Drawing.Point(96, 121)
        Me.txtAppPara1.Name = "txtAppPara1"
        Me.txtAppPara1.Size = New System.Drawing.Size(160, 20)
        Me.txtAppPara1.TabIndex = 21
        Me.txtAppPara1.Text = ""
        '
        'cmdBrowse1
        '
        Me.cmdBrowse1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse1.Location = New System.Drawing.Point(256, 87)
        Me.cmdBrowse1.Name = "cmdBrowse1"
        Me.cmdBrowse1.Size = New System.Drawing.Size(56, 27)
        Me.cmdBrowse1.TabIndex = 20
        Me.cmdBrowse1.Text = "Browse"
        '
        'txtAppPath1
        '
        Me.txtAppPath1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAppPath1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAppPath1.Location = New System.Drawing.Point(96, 90)
        Me.txtAppPath1.Name = "txtAppPath1"
        Me.txtAppPath1.Size = New System.Drawing.Size(160, 20)
        Me.txtAppPath1.TabIndex = 19
        Me.txtAppPath1.Text = ""
        '
        'cboVKey1
        '
        Me.cboVKey1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVKey1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVKey1.Location = New System.Drawing.Point(96, 57)
        Me.cboVKey1.Name = "cboVKey1"
        Me.cboVKey1.Size = New System.Drawing.Size(160, 22)
        Me.cboVKey1.TabIndex = 18
        '
        'cboType1
        '
        Me.cboType1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType1.Items.AddRange(New Object() {"Execute Application", "Virsual Key"})
        Me.cboType1.Location = New System.Drawing.Point(96, 24)
        Me.cboType1.Name = "cboType1"
        Me.cboType1.Size = New System.Drawing.Size(160, 22)
        Me.cboType1.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 23)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Parameters"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Application"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Virtual Key"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Action Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(584, 192)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(64, 27)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.Text = "Save"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDesciption2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtAppPara2)
        Me.GroupBox2.Controls.Add(Me.cmdBrowse2)
        Me.GroupBox2.Controls.Add(Me.txtAppPath2)
        Me.GroupBox2.Controls.Add(Me.cboType2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cboVKey2)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(328, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 184)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "User Defined 2"
        '
        'txtDesciption2
        '
        Me.txtDesciption2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesciption2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesciption2.Location = New System.Drawing.Point(96, 152)
        Me.txtDesciption2.Name = "txtDesciption2"
        Me.txtDesciption2.Size = New System.Drawing.Size(160, 20)
        Me.txtDesciption2.TabIndex = 24
        Me.txtDesciption2.Text = ""
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Desciption"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAppPara2
        '
        Me.txtAppPara2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAppPara2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAppPara2.Location = New System.Drawing.Point(96, 121)
        Me.txtAppPara2.Name = "txtAppPara2"
        Me.txtAppPara2.Size = New System.Drawing.Size(160, 20)
        Me.txtAppPara2.TabIndex = 21
        Me.txtAppPara2.Text = ""
        '
        'cmdBrowse2
        '
        Me.cmdBrowse2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse2.Location = New System.Drawing.Point(256, 87)
        Me.cmdBrowse2.Name = "cmdBrowse2"
        Me.cmdBrowse2.Size = New System.Drawing.Size(56, 27)
        Me.cmdBrowse2.TabIndex = 20
        Me.cmdBrowse2.Text = "Browse"
        '
        'txtAppPath2
        '
        Me.txtAppPath2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAppPath2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAppPath2.Location = New System.Drawing.Point(96, 90)
        Me.txtAppPath2.Name = "txtAppPath2"
        Me.txtAppPath2.Size = New System.Drawing.Size(160, 20)
        Me.txtAppPath2.TabIndex = 19
        Me.txtAppPath2.Text = ""
        '
        'cboType2
        '
        Me.cboType2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType2.Items.AddRange(New Object() {"Execute Application", "Virsual Key"})
        Me.cboType2.Location = New System.Drawing.Point(96, 24)
        Me.cboType2.Name = "cboType2"
        Me.cboType2.Size = New System.Drawing.Size(160, 22)
        Me.cboType2.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Parameters"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 23)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Application"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 23)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Virtual Key"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 23)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Action Type"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboVKey2
        '
        Me.cboVKey2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVKey2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVKey2.Location = New System.Drawing.Point(96, 57)
        Me.cboVKey2.Name = "cboVKey2"
        Me.cboVKey2.Size = New System.Drawing.Size(160, 22)
        Me.cboVKey2.TabIndex = 18
        '
        'diaOpen
        '
        Me.diaOpen.Filter = "EXE執行檔|*.exe"
        '
        'frmSettingNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(664, 229)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSettingNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Defined"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
