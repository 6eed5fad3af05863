<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.p_addr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.p_apt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.p_city = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.p_state = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.p_zip = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.d_addr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.d_apt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.d_city = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.d_state = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.d_zip = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbo_relationship = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ali_paid_text = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ali_recv_text = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(360, 172)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.p_addr)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.p_apt)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.p_city)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.p_state)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.p_zip)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(352, 146)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Plaintiff"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Address"
        '
        'p_addr
        '
        Me.p_addr.Location = New System.Drawing.Point(90, 14)
        Me.p_addr.Name = "p_addr"
        Me.p_addr.Size = New System.Drawing.Size(220, 20)
        Me.p_addr.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Apt"
        '
        'p_apt
        '
        Me.p_apt.Location = New System.Drawing.Point(90, 42)
        Me.p_apt.Name = "p_apt"
        Me.p_apt.Size = New System.Drawing.Size(80, 20)
        Me.p_apt.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "City"
        '
        'p_city
        '
        Me.p_city.Location = New System.Drawing.Point(90, 70)
        Me.p_city.Name = "p_city"
        Me.p_city.Size = New System.Drawing.Size(160, 20)
        Me.p_city.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "State"
        '
        'p_state
        '
        Me.p_state.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.p_state.FormattingEnabled = True
        Me.p_state.Items.AddRange(New Object() {"MD", "AK", "AL", "AR", "AZ", "CA", "CO", "CT", "DC", "DE", "FL", "GA", "HI", "IA", "ID", "IL", "IN", "KS", "KY", "LA", "MA", "ME", "MI", "MN", "MO", "MS", "MT", "NC", "ND", "NE", "NH", "NJ", "NM", "NV", "NY", "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VA", "VT", "WA", "WI", "WV", "WY"})
        Me.p_state.Location = New System.Drawing.Point(90, 98)
        Me.p_state.Name = "p_state"
        Me.p_state.Size = New System.Drawing.Size(60, 21)
        Me.p_state.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Zip"
        '
        'p_zip
        '
        Me.p_zip.Location = New System.Drawing.Point(90, 126)
        Me.p_zip.Name = "p_zip"
        Me.p_zip.Size = New System.Drawing.Size(80, 20)
        Me.p_zip.TabIndex = 9
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.d_addr)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.d_apt)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.d_city)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.d_state)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.d_zip)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(352, 146)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Defendant"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Address"
        '
        'd_addr
        '
        Me.d_addr.Location = New System.Drawing.Point(90, 14)
        Me.d_addr.Name = "d_addr"
        Me.d_addr.Size = New System.Drawing.Size(220, 20)
        Me.d_addr.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Apt"
        '
        'd_apt
        '
        Me.d_apt.Location = New System.Drawing.Point(90, 42)
        Me.d_apt.Name = "d_apt"
        Me.d_apt.Size = New System.Drawing.Size(80, 20)
        Me.d_apt.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "City"
        '
        'd_city
        '
        Me.d_city.Location = New System.Drawing.Point(90, 70)
        Me.d_city.Name = "d_city"
        Me.d_city.Size = New System.Drawing.Size(160, 20)
        Me.d_city.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "State"
        '
        'd_state
        '
        Me.d_state.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.d_state.FormattingEnabled = True
        Me.d_state.Items.AddRange(New Object() {"MD", "AK", "AL", "AR", "AZ", "CA", "CO", "CT", "DC", "DE", "FL", "GA", "HI", "IA", "ID", "IL", "IN", "KS", "KY", "LA", "MA", "ME", "MI", "MN", "MO", "MS", "MT", "NC", "ND", "NE", "NH", "NJ", "NM", "NV", "NY", "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VA", "VT", "WA", "WI", "WV", "WY"})
        Me.d_state.Location = New System.Drawing.Point(90, 98)
        Me.d_state.Name = "d_state"
        Me.d_state.Size = New System.Drawing.Size(60, 21)
        Me.d_state.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Zip"
        '
        'd_zip
        '
        Me.d_zip.Location = New System.Drawing.Point(90, 126)
        Me.d_zip.Name = "d_zip"
        Me.d_zip.Size = New System.Drawing.Size(80, 20)
        Me.d_zip.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 199)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Relationship"
        '
        'cbo_relationship
        '
        Me.cbo_relationship.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_relationship.FormattingEnabled = True
        Me.cbo_relationship.Items.AddRange(New Object() {"Mother", "Father", "Other"})
        Me.cbo_relationship.Location = New System.Drawing.Point(120, 196)
        Me.cbo_relationship.Name = "cbo_relationship"
        Me.cbo_relationship.Size = New System.Drawing.Size(120, 21)
        Me.cbo_relationship.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 229)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Alimony paid"
        '
        'ali_paid_text
        '
        Me.ali_paid_text.Location = New System.Drawing.Point(120, 226)
        Me.ali_paid_text.Name = "ali_paid_text"
        Me.ali_paid_text.Size = New System.Drawing.Size(250, 20)
        Me.ali_paid_text.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 259)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Alimony received"
        '
        'ali_recv_text
        '
        Me.ali_recv_text.Location = New System.Drawing.Point(120, 256)
        Me.ali_recv_text.Name = "ali_recv_text"
        Me.ali_recv_text.Size = New System.Drawing.Size(250, 20)
        Me.ali_recv_text.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(90, 296)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 29)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(214, 296)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(79, 29)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(384, 340)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ali_recv_text)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ali_paid_text)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cbo_relationship)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Party Details"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents p_addr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents p_apt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents p_city As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents p_state As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents p_zip As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents d_addr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents d_apt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents d_city As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents d_state As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents d_zip As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbo_relationship As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ali_paid_text As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ali_recv_text As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
