<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxServerAddress = New System.Windows.Forms.ComboBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSAPasswd = New System.Windows.Forms.TextBox()
        Me.radButtonSQLAuth = New System.Windows.Forms.RadioButton()
        Me.radButtonWindowsAuth = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxDatabaseName = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BtnFileOpen = New System.Windows.Forms.Button()
        Me.CbxExistingDevices = New System.Windows.Forms.ComboBox()
        Me.BtnDeleteDevice = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxServerAddress)
        Me.GroupBox1.Controls.Add(Me.txtUsername)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtSAPasswd)
        Me.GroupBox1.Controls.Add(Me.radButtonSQLAuth)
        Me.GroupBox1.Controls.Add(Me.radButtonWindowsAuth)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbxDatabaseName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(711, 76)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        '
        'cbxServerAddress
        '
        Me.cbxServerAddress.FormattingEnabled = True
        Me.cbxServerAddress.Location = New System.Drawing.Point(438, 15)
        Me.cbxServerAddress.Name = "cbxServerAddress"
        Me.cbxServerAddress.Size = New System.Drawing.Size(260, 21)
        Me.cbxServerAddress.TabIndex = 18
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(466, 41)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(84, 20)
        Me.txtUsername.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(380, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "User/Password"
        '
        'txtSAPasswd
        '
        Me.txtSAPasswd.Location = New System.Drawing.Point(556, 41)
        Me.txtSAPasswd.Name = "txtSAPasswd"
        Me.txtSAPasswd.Size = New System.Drawing.Size(142, 20)
        Me.txtSAPasswd.TabIndex = 15
        '
        'radButtonSQLAuth
        '
        Me.radButtonSQLAuth.AutoSize = True
        Me.radButtonSQLAuth.Checked = True
        Me.radButtonSQLAuth.Location = New System.Drawing.Point(158, 41)
        Me.radButtonSQLAuth.Name = "radButtonSQLAuth"
        Me.radButtonSQLAuth.Size = New System.Drawing.Size(117, 17)
        Me.radButtonSQLAuth.TabIndex = 14
        Me.radButtonSQLAuth.TabStop = True
        Me.radButtonSQLAuth.Text = "SQL Authentication"
        Me.radButtonSQLAuth.UseVisualStyleBackColor = True
        '
        'radButtonWindowsAuth
        '
        Me.radButtonWindowsAuth.AutoSize = True
        Me.radButtonWindowsAuth.Location = New System.Drawing.Point(12, 42)
        Me.radButtonWindowsAuth.Name = "radButtonWindowsAuth"
        Me.radButtonWindowsAuth.Size = New System.Drawing.Size(140, 17)
        Me.radButtonWindowsAuth.TabIndex = 13
        Me.radButtonWindowsAuth.Text = "Windows Authentication"
        Me.radButtonWindowsAuth.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select DB"
        '
        'cbxDatabaseName
        '
        Me.cbxDatabaseName.FormattingEnabled = True
        Me.cbxDatabaseName.Location = New System.Drawing.Point(70, 15)
        Me.cbxDatabaseName.Name = "cbxDatabaseName"
        Me.cbxDatabaseName.Size = New System.Drawing.Size(173, 21)
        Me.cbxDatabaseName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(271, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Address of SQL-Server\Instance"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "*.xml"
        Me.OpenFileDialog1.Filter = "XML-Files|*.xml"
        Me.OpenFileDialog1.RestoreDirectory = True
        Me.OpenFileDialog1.Title = "Open Config File"
        '
        'BtnFileOpen
        '
        Me.BtnFileOpen.Location = New System.Drawing.Point(6, 19)
        Me.BtnFileOpen.Name = "BtnFileOpen"
        Me.BtnFileOpen.Size = New System.Drawing.Size(125, 23)
        Me.BtnFileOpen.TabIndex = 30
        Me.BtnFileOpen.Text = "Open file for import"
        Me.BtnFileOpen.UseVisualStyleBackColor = True
        '
        'CbxExistingDevices
        '
        Me.CbxExistingDevices.FormattingEnabled = True
        Me.CbxExistingDevices.Location = New System.Drawing.Point(6, 21)
        Me.CbxExistingDevices.Name = "CbxExistingDevices"
        Me.CbxExistingDevices.Size = New System.Drawing.Size(148, 21)
        Me.CbxExistingDevices.TabIndex = 31
        '
        'BtnDeleteDevice
        '
        Me.BtnDeleteDevice.Location = New System.Drawing.Point(160, 19)
        Me.BtnDeleteDevice.Name = "BtnDeleteDevice"
        Me.BtnDeleteDevice.Size = New System.Drawing.Size(109, 23)
        Me.BtnDeleteDevice.TabIndex = 32
        Me.BtnDeleteDevice.Text = "Delete Device"
        Me.BtnDeleteDevice.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnFileOpen)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(275, 143)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Import"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CbxExistingDevices)
        Me.GroupBox3.Controls.Add(Me.BtnDeleteDevice)
        Me.GroupBox3.Location = New System.Drawing.Point(293, 94)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(437, 143)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Delete devices in Database"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 249)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximumSize = New System.Drawing.Size(758, 366)
        Me.Name = "MainForm"
        Me.Text = "Handset XML Import to DCC Database"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxServerAddress As System.Windows.Forms.ComboBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSAPasswd As System.Windows.Forms.TextBox
    Friend WithEvents radButtonSQLAuth As System.Windows.Forms.RadioButton
    Friend WithEvents radButtonWindowsAuth As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxDatabaseName As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnFileOpen As System.Windows.Forms.Button
    Friend WithEvents CbxExistingDevices As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDeleteDevice As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

End Class
