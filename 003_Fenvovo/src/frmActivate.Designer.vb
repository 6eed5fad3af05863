<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivate))
        Me.btnBack = New System.Windows.Forms.Button
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.lblLicenseID = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblUserCode1 = New System.Windows.Forms.Label
        Me.lblUserCode2 = New System.Windows.Forms.Label
        Me.txtLicenseID = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserCode1 = New System.Windows.Forms.TextBox
        Me.txtUserCode2 = New System.Windows.Forms.TextBox
        Me.btnActivate = New System.Windows.Forms.Button
        Me.txtRegKey2 = New System.Windows.Forms.TextBox
        Me.txtRegKey1 = New System.Windows.Forms.TextBox
        Me.lblRegKey2 = New System.Windows.Forms.Label
        Me.lblRegKey1 = New System.Windows.Forms.Label
        Me.cmdOnline = New System.Windows.Forms.Button
        Me.cmdByPhone = New System.Windows.Forms.Button
        Me.XmlLicenseService1 = New Fenvovo.com.softwarekey.secure.XML_License.XmlLicenseService
        Me.ActivationServer1 = New Fenvovo.com.softwarekey.secure.activation.ActivationServer
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.AccessibleName = "back button. "
        Me.btnBack.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Image = CType(resources.GetObject("btnBack.Image"), System.Drawing.Image)
        Me.btnBack.Location = New System.Drawing.Point(12, 150)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(128, 55)
        Me.btnBack.TabIndex = 17
        Me.btnBack.Text = "&Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBack.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'lblInstructions
        '
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ForeColor = System.Drawing.Color.Red
        Me.lblInstructions.Location = New System.Drawing.Point(8, 8)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(601, 38)
        Me.lblInstructions.TabIndex = 17
        Me.lblInstructions.Text = "To activate Online for the first time please enter your License ID and Password a" & _
            "nd press the activate button. "
        '
        'lblLicenseID
        '
        Me.lblLicenseID.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseID.Location = New System.Drawing.Point(280, 46)
        Me.lblLicenseID.Name = "lblLicenseID"
        Me.lblLicenseID.Size = New System.Drawing.Size(122, 26)
        Me.lblLicenseID.TabIndex = 4
        Me.lblLicenseID.Text = "License ID:"
        Me.lblLicenseID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(280, 81)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(122, 26)
        Me.lblPassword.TabIndex = 6
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserCode1
        '
        Me.lblUserCode1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCode1.Location = New System.Drawing.Point(280, 116)
        Me.lblUserCode1.Name = "lblUserCode1"
        Me.lblUserCode1.Size = New System.Drawing.Size(122, 26)
        Me.lblUserCode1.TabIndex = 8
        Me.lblUserCode1.Text = "User Code 1:"
        Me.lblUserCode1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserCode1.Visible = False
        '
        'lblUserCode2
        '
        Me.lblUserCode2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCode2.Location = New System.Drawing.Point(280, 151)
        Me.lblUserCode2.Name = "lblUserCode2"
        Me.lblUserCode2.Size = New System.Drawing.Size(122, 26)
        Me.lblUserCode2.TabIndex = 10
        Me.lblUserCode2.Text = "User Code 2:"
        Me.lblUserCode2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserCode2.Visible = False
        '
        'txtLicenseID
        '
        Me.txtLicenseID.AccessibleName = "license i d text box. "
        Me.txtLicenseID.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseID.Location = New System.Drawing.Point(408, 51)
        Me.txtLicenseID.MaxLength = 10
        Me.txtLicenseID.Name = "txtLicenseID"
        Me.txtLicenseID.Size = New System.Drawing.Size(186, 26)
        Me.txtLicenseID.TabIndex = 5
        '
        'txtPassword
        '
        Me.txtPassword.AccessibleName = "password text box. "
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(408, 85)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(186, 26)
        Me.txtPassword.TabIndex = 7
        '
        'txtUserCode1
        '
        Me.txtUserCode1.AccessibleName = "user code 1 text box. "
        Me.txtUserCode1.CausesValidation = False
        Me.txtUserCode1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCode1.Location = New System.Drawing.Point(408, 121)
        Me.txtUserCode1.Name = "txtUserCode1"
        Me.txtUserCode1.ReadOnly = True
        Me.txtUserCode1.Size = New System.Drawing.Size(186, 26)
        Me.txtUserCode1.TabIndex = 9
        Me.txtUserCode1.Visible = False
        '
        'txtUserCode2
        '
        Me.txtUserCode2.AccessibleName = "user code 2 text box. "
        Me.txtUserCode2.CausesValidation = False
        Me.txtUserCode2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCode2.Location = New System.Drawing.Point(408, 156)
        Me.txtUserCode2.Name = "txtUserCode2"
        Me.txtUserCode2.ReadOnly = True
        Me.txtUserCode2.Size = New System.Drawing.Size(186, 26)
        Me.txtUserCode2.TabIndex = 11
        Me.txtUserCode2.Visible = False
        '
        'btnActivate
        '
        Me.btnActivate.AccessibleName = "activate button. "
        Me.btnActivate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivate.Image = CType(resources.GetObject("btnActivate.Image"), System.Drawing.Image)
        Me.btnActivate.Location = New System.Drawing.Point(146, 150)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(128, 55)
        Me.btnActivate.TabIndex = 16
        Me.btnActivate.Text = "&Activate"
        Me.btnActivate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActivate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'txtRegKey2
        '
        Me.txtRegKey2.AccessibleName = "register key 2 text box. "
        Me.txtRegKey2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegKey2.Location = New System.Drawing.Point(408, 226)
        Me.txtRegKey2.MaxLength = 10
        Me.txtRegKey2.Name = "txtRegKey2"
        Me.txtRegKey2.Size = New System.Drawing.Size(186, 26)
        Me.txtRegKey2.TabIndex = 15
        '
        'txtRegKey1
        '
        Me.txtRegKey1.AccessibleName = "register key 1 text box. "
        Me.txtRegKey1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegKey1.Location = New System.Drawing.Point(408, 191)
        Me.txtRegKey1.MaxLength = 10
        Me.txtRegKey1.Name = "txtRegKey1"
        Me.txtRegKey1.Size = New System.Drawing.Size(186, 26)
        Me.txtRegKey1.TabIndex = 13
        '
        'lblRegKey2
        '
        Me.lblRegKey2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegKey2.Location = New System.Drawing.Point(280, 221)
        Me.lblRegKey2.Name = "lblRegKey2"
        Me.lblRegKey2.Size = New System.Drawing.Size(122, 26)
        Me.lblRegKey2.TabIndex = 14
        Me.lblRegKey2.Text = "RegKey2:"
        Me.lblRegKey2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegKey1
        '
        Me.lblRegKey1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegKey1.Location = New System.Drawing.Point(280, 186)
        Me.lblRegKey1.Name = "lblRegKey1"
        Me.lblRegKey1.Size = New System.Drawing.Size(122, 26)
        Me.lblRegKey1.TabIndex = 12
        Me.lblRegKey1.Text = "RegKey1:"
        Me.lblRegKey1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdOnline
        '
        Me.cmdOnline.AccessibleDescription = "The hot key for this button is Alt + O."
        Me.cmdOnline.AccessibleName = "activate online button. "
        Me.cmdOnline.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOnline.Image = CType(resources.GetObject("cmdOnline.Image"), System.Drawing.Image)
        Me.cmdOnline.Location = New System.Drawing.Point(21, 229)
        Me.cmdOnline.Name = "cmdOnline"
        Me.cmdOnline.Size = New System.Drawing.Size(119, 27)
        Me.cmdOnline.TabIndex = 0
        Me.cmdOnline.Text = "(Re)activate &Online"
        Me.cmdOnline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOnline.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOnline.UseVisualStyleBackColor = True
        Me.cmdOnline.Visible = False
        '
        'cmdByPhone
        '
        Me.cmdByPhone.AccessibleDescription = "The hot key for this button is Alt + P."
        Me.cmdByPhone.AccessibleName = "activate by phone button. "
        Me.cmdByPhone.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdByPhone.Image = CType(resources.GetObject("cmdByPhone.Image"), System.Drawing.Image)
        Me.cmdByPhone.Location = New System.Drawing.Point(12, 85)
        Me.cmdByPhone.Name = "cmdByPhone"
        Me.cmdByPhone.Size = New System.Drawing.Size(262, 50)
        Me.cmdByPhone.TabIndex = 1
        Me.cmdByPhone.Text = "Activate By &Phone"
        Me.cmdByPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdByPhone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdByPhone.UseVisualStyleBackColor = True
        '
        'XmlLicenseService1
        '
        Me.XmlLicenseService1.Credentials = Nothing
        Me.XmlLicenseService1.Url = "https://secure.softwarekey.com/solo/webservices/XmlLicenseService.asmx"
        Me.XmlLicenseService1.UseDefaultCredentials = False
        '
        'ActivationServer1
        '
        Me.ActivationServer1.Credentials = Nothing
        Me.ActivationServer1.Url = "https://secure.softwarekey.com/solo/webservices/activationserver.asmx"
        Me.ActivationServer1.UseDefaultCredentials = False
        '
        'frmActivate
        '
        Me.AccessibleName = "activate vellazo form. "
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(625, 268)
        Me.Controls.Add(Me.cmdByPhone)
        Me.Controls.Add(Me.cmdOnline)
        Me.Controls.Add(Me.txtRegKey2)
        Me.Controls.Add(Me.txtRegKey1)
        Me.Controls.Add(Me.lblRegKey2)
        Me.Controls.Add(Me.lblRegKey1)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.txtUserCode2)
        Me.Controls.Add(Me.txtUserCode1)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtLicenseID)
        Me.Controls.Add(Me.lblUserCode2)
        Me.Controls.Add(Me.lblUserCode1)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblLicenseID)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.btnBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivate"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = ""
        Me.Text = "Activate This Product"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblLicenseID As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblUserCode1 As System.Windows.Forms.Label
    Friend WithEvents lblUserCode2 As System.Windows.Forms.Label
    Friend WithEvents txtLicenseID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserCode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserCode2 As System.Windows.Forms.TextBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents txtRegKey2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRegKey1 As System.Windows.Forms.TextBox
    Friend WithEvents lblRegKey2 As System.Windows.Forms.Label
    Friend WithEvents lblRegKey1 As System.Windows.Forms.Label
    Friend WithEvents cmdOnline As System.Windows.Forms.Button
    Friend WithEvents cmdByPhone As System.Windows.Forms.Button
    Friend WithEvents XmlLicenseService1 As Fenvovo.com.softwarekey.secure.XML_License.XmlLicenseService
    Friend WithEvents ActivationServer1 As Fenvovo.com.softwarekey.secure.activation.ActivationServer
End Class
