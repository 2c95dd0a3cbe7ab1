<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_Info
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lbl_Fax = New System.Windows.Forms.Label
        Me.Lbl_Email = New System.Windows.Forms.Label
        Me.Lbl_Phone = New System.Windows.Forms.Label
        Me.Lbl_Role = New System.Windows.Forms.Label
        Me.Lbl_address = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.Cmb_Role = New System.Windows.Forms.ComboBox
        Me.Txt_Fax = New System.Windows.Forms.TextBox
        Me.Txt_Phone = New System.Windows.Forms.TextBox
        Me.Txt_Email = New System.Windows.Forms.TextBox
        Me.Txt_Name = New System.Windows.Forms.TextBox
        Me.Txt_Address = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Lbl_Semester = New System.Windows.Forms.Label
        Me.Cmb_Semester = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Cmb_Backup = New System.Windows.Forms.ComboBox
        Me.label3 = New System.Windows.Forms.Label
        Me.Txt_Term = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txt_Path = New System.Windows.Forms.TextBox
        Me.Btn_Change_Path = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_Fax
        '
        Me.Lbl_Fax.AutoSize = True
        Me.Lbl_Fax.Location = New System.Drawing.Point(253, 176)
        Me.Lbl_Fax.Name = "Lbl_Fax"
        Me.Lbl_Fax.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_Fax.TabIndex = 10
        Me.Lbl_Fax.Text = StringLookup.GetString(707863340)
        '
        'Lbl_Email
        '
        Me.Lbl_Email.AutoSize = True
        Me.Lbl_Email.Location = New System.Drawing.Point(23, 202)
        Me.Lbl_Email.Name = "Lbl_Email"
        Me.Lbl_Email.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Email.TabIndex = 12
        Me.Lbl_Email.Text = StringLookup.GetString(707863350)
        '
        'Lbl_Phone
        '
        Me.Lbl_Phone.AutoSize = True
        Me.Lbl_Phone.Location = New System.Drawing.Point(24, 176)
        Me.Lbl_Phone.Name = "Lbl_Phone"
        Me.Lbl_Phone.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Phone.TabIndex = 8
        Me.Lbl_Phone.Text = StringLookup.GetString(707863378)
        '
        'Lbl_Role
        '
        Me.Lbl_Role.AutoSize = True
        Me.Lbl_Role.Location = New System.Drawing.Point(24, 150)
        Me.Lbl_Role.Name = "Lbl_Role"
        Me.Lbl_Role.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_Role.TabIndex = 4
        Me.Lbl_Role.Text = StringLookup.GetString(707889734)
        '
        'Lbl_address
        '
        Me.Lbl_address.AutoSize = True
        Me.Lbl_address.Location = New System.Drawing.Point(23, 69)
        Me.Lbl_address.Name = "Lbl_address"
        Me.Lbl_address.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_address.TabIndex = 2
        Me.Lbl_address.Text = StringLookup.GetString(707864327)
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.Location = New System.Drawing.Point(23, 50)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Name.TabIndex = 0
        Me.Lbl_Name.Text = StringLookup.GetString(707889741)
        '
        'Cmb_Role
        '
        Me.Cmb_Role.DisplayMember = StringLookup.GetString(707889741)
        Me.Cmb_Role.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Role.Enabled = False
        Me.Cmb_Role.FormattingEnabled = True
        Me.Cmb_Role.Location = New System.Drawing.Point(104, 142)
        Me.Cmb_Role.Name = "Cmb_Role"
        Me.Cmb_Role.Size = New System.Drawing.Size(143, 21)
        Me.Cmb_Role.Sorted = True
        Me.Cmb_Role.TabIndex = 5
        Me.Cmb_Role.ValueMember = StringLookup.GetString(707889741)
        '
        'Txt_Fax
        '
        Me.Txt_Fax.Location = New System.Drawing.Point(291, 169)
        Me.Txt_Fax.Name = "Txt_Fax"
        Me.Txt_Fax.Size = New System.Drawing.Size(167, 20)
        Me.Txt_Fax.TabIndex = 11
        '
        'Txt_Phone
        '
        Me.Txt_Phone.Location = New System.Drawing.Point(104, 169)
        Me.Txt_Phone.Name = "Txt_Phone"
        Me.Txt_Phone.Size = New System.Drawing.Size(143, 20)
        Me.Txt_Phone.TabIndex = 9
        '
        'Txt_Email
        '
        Me.Txt_Email.Location = New System.Drawing.Point(105, 195)
        Me.Txt_Email.Name = "Txt_Email"
        Me.Txt_Email.Size = New System.Drawing.Size(142, 20)
        Me.Txt_Email.TabIndex = 13
        '
        'Txt_Name
        '
        Me.Txt_Name.Location = New System.Drawing.Point(104, 43)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.Size = New System.Drawing.Size(354, 20)
        Me.Txt_Name.TabIndex = 1
        '
        'Txt_Address
        '
        Me.Txt_Address.Location = New System.Drawing.Point(104, 69)
        Me.Txt_Address.Multiline = True
        Me.Txt_Address.Name = "Txt_Address"
        Me.Txt_Address.Size = New System.Drawing.Size(355, 67)
        Me.Txt_Address.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(305, 252)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(154, 29)
        Me.TableLayoutPanel1.TabIndex = 21
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(5, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = StringLookup.GetString(707863060)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(82, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = StringLookup.GetString(707863090)
        '
        'Lbl_Semester
        '
        Me.Lbl_Semester.AutoEllipsis = True
        Me.Lbl_Semester.Location = New System.Drawing.Point(253, 150)
        Me.Lbl_Semester.Name = "Lbl_Semester"
        Me.Lbl_Semester.Size = New System.Drawing.Size(79, 13)
        Me.Lbl_Semester.TabIndex = 6
        Me.Lbl_Semester.Text = StringLookup.GetString(707863125)
        '
        'Cmb_Semester
        '
        Me.Cmb_Semester.DisplayMember = StringLookup.GetString(707889741)
        Me.Cmb_Semester.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Semester.Enabled = False
        Me.Cmb_Semester.FormattingEnabled = True
        Me.Cmb_Semester.Location = New System.Drawing.Point(338, 142)
        Me.Cmb_Semester.Name = "Cmb_Semester"
        Me.Cmb_Semester.Size = New System.Drawing.Size(121, 21)
        Me.Cmb_Semester.Sorted = True
        Me.Cmb_Semester.TabIndex = 7
        Me.Cmb_Semester.ValueMember = StringLookup.GetString(707889741)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(253, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = StringLookup.GetString(707863155)
        '
        'Cmb_Backup
        '
        Me.Cmb_Backup.DisplayMember = StringLookup.GetString(707889741)
        Me.Cmb_Backup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Backup.Enabled = False
        Me.Cmb_Backup.FormattingEnabled = True
        Me.Cmb_Backup.Location = New System.Drawing.Point(338, 194)
        Me.Cmb_Backup.Name = "Cmb_Backup"
        Me.Cmb_Backup.Size = New System.Drawing.Size(121, 21)
        Me.Cmb_Backup.Sorted = True
        Me.Cmb_Backup.TabIndex = 15
        Me.Cmb_Backup.ValueMember = StringLookup.GetString(707889741)
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(24, 230)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(45, 13)
        Me.label3.TabIndex = 16
        Me.label3.Text = StringLookup.GetString(707862948)
        '
        'Txt_Term
        '
        Me.Txt_Term.Location = New System.Drawing.Point(105, 221)
        Me.Txt_Term.Name = "Txt_Term"
        Me.Txt_Term.Size = New System.Drawing.Size(142, 20)
        Me.Txt_Term.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 260)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = StringLookup.GetString(707862979)
        '
        'Txt_Path
        '
        Me.Txt_Path.Enabled = False
        Me.Txt_Path.Location = New System.Drawing.Point(104, 252)
        Me.Txt_Path.Name = "Txt_Path"
        Me.Txt_Path.Size = New System.Drawing.Size(143, 20)
        Me.Txt_Path.TabIndex = 19
        '
        'Btn_Change_Path
        '
        Me.Btn_Change_Path.Enabled = False
        Me.Btn_Change_Path.Location = New System.Drawing.Point(338, 219)
        Me.Btn_Change_Path.Name = "Btn_Change_Path"
        Me.Btn_Change_Path.Size = New System.Drawing.Size(121, 23)
        Me.Btn_Change_Path.TabIndex = 20
        Me.Btn_Change_Path.Text = StringLookup.GetString(707863030)
        Me.Btn_Change_Path.UseVisualStyleBackColor = True
        '
        'New_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 293)
        Me.Controls.Add(Me.Btn_Change_Path)
        Me.Controls.Add(Me.Lbl_Semester)
        Me.Controls.Add(Me.Lbl_Fax)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.Lbl_Email)
        Me.Controls.Add(Me.Lbl_Phone)
        Me.Controls.Add(Me.Lbl_Role)
        Me.Controls.Add(Me.Lbl_address)
        Me.Controls.Add(Me.Lbl_Name)
        Me.Controls.Add(Me.Cmb_Backup)
        Me.Controls.Add(Me.Cmb_Semester)
        Me.Controls.Add(Me.Cmb_Role)
        Me.Controls.Add(Me.Txt_Path)
        Me.Controls.Add(Me.Txt_Fax)
        Me.Controls.Add(Me.Txt_Phone)
        Me.Controls.Add(Me.Txt_Term)
        Me.Controls.Add(Me.Txt_Email)
        Me.Controls.Add(Me.Txt_Name)
        Me.Controls.Add(Me.Txt_Address)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "New_Info"
        Me.ShowInTaskbar = False
        Me.Text = StringLookup.GetString(707862825)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_Fax As System.Windows.Forms.Label
    Friend WithEvents Lbl_Email As System.Windows.Forms.Label
    Friend WithEvents Lbl_Phone As System.Windows.Forms.Label
    Friend WithEvents Lbl_Role As System.Windows.Forms.Label
    Friend WithEvents Lbl_address As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Cmb_Role As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Fax As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Email As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Lbl_Semester As System.Windows.Forms.Label
    Friend WithEvents Cmb_Semester As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Backup As System.Windows.Forms.ComboBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Term As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Path As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Change_Path As System.Windows.Forms.Button

End Class
