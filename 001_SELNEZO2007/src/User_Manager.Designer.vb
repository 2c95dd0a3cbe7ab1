<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class User_Manager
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbCanAdd = New System.Windows.Forms.ComboBox
        Me.CmbCanModify = New System.Windows.Forms.ComboBox
        Me.CmbCanDelete = New System.Windows.Forms.ComboBox
        Me.CmbCanBackup = New System.Windows.Forms.ComboBox
        Me.CmbCanAddInSession = New System.Windows.Forms.ComboBox
        Me.CmbCanRestore = New System.Windows.Forms.ComboBox
        Me.CmbCanImport = New System.Windows.Forms.ComboBox
        Me.CmbCanExport = New System.Windows.Forms.ComboBox
        Me.CmbAdministrator = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbCanDeleteInSession = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbCanModifyInSession = New System.Windows.Forms.ComboBox
        Me.CmbSensitiveReport = New System.Windows.Forms.ComboBox
        Me.CmbCanPrint = New System.Windows.Forms.ComboBox
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtPassword = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnAddUser = New System.Windows.Forms.Button
        Me.TxtPassword1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.CmbUserName = New System.Windows.Forms.ComboBox
        Me.BtnDeleteUser = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtFullName = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.67!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanAdd, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanModify, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanDelete, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanBackup, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanAddInSession, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanRestore, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanImport, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanExport, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbAdministrator, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanDeleteInSession, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanModifyInSession, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbSensitiveReport, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCanPrint, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBox14, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 2, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 106)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(654, 179)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label14.Location = New System.Drawing.Point(329, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 13)
        Me.Label14.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Location = New System.Drawing.Point(3, 166)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Administrator"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label11.Location = New System.Drawing.Point(3, 137)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Can Export"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label9.Location = New System.Drawing.Point(3, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Can Import"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label7.Location = New System.Drawing.Point(3, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Can Restore"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Location = New System.Drawing.Point(3, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Can Back Up"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(3, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Can Delete"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(329, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Administrator"
        '
        'CmbCanAdd
        '
        Me.CmbCanAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanAdd.FormattingEnabled = True
        Me.CmbCanAdd.Location = New System.Drawing.Point(112, 3)
        Me.CmbCanAdd.Name = "CmbCanAdd"
        Me.CmbCanAdd.Size = New System.Drawing.Size(211, 21)
        Me.CmbCanAdd.Sorted = True
        Me.CmbCanAdd.TabIndex = 1
        '
        'CmbCanModify
        '
        Me.CmbCanModify.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanModify.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanModify.FormattingEnabled = True
        Me.CmbCanModify.Location = New System.Drawing.Point(112, 28)
        Me.CmbCanModify.Name = "CmbCanModify"
        Me.CmbCanModify.Size = New System.Drawing.Size(211, 21)
        Me.CmbCanModify.Sorted = True
        Me.CmbCanModify.TabIndex = 3
        '
        'CmbCanDelete
        '
        Me.CmbCanDelete.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanDelete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanDelete.FormattingEnabled = True
        Me.CmbCanDelete.Location = New System.Drawing.Point(112, 53)
        Me.CmbCanDelete.Name = "CmbCanDelete"
        Me.CmbCanDelete.Size = New System.Drawing.Size(211, 21)
        Me.CmbCanDelete.Sorted = True
        Me.CmbCanDelete.TabIndex = 5
        '
        'CmbCanBackup
        '
        Me.CmbCanBackup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanBackup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanBackup.FormattingEnabled = True
        Me.CmbCanBackup.Location = New System.Drawing.Point(112, 78)
        Me.CmbCanBackup.Name = "CmbCanBackup"
        Me.CmbCanBackup.Size = New System.Drawing.Size(211, 21)
        Me.CmbCanBackup.Sorted = True
        Me.CmbCanBackup.TabIndex = 7
        '
        'CmbCanAddInSession
        '
        Me.CmbCanAddInSession.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanAddInSession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanAddInSession.Enabled = False
        Me.CmbCanAddInSession.FormattingEnabled = True
        Me.CmbCanAddInSession.Location = New System.Drawing.Point(438, 128)
        Me.CmbCanAddInSession.Name = "CmbCanAddInSession"
        Me.CmbCanAddInSession.Size = New System.Drawing.Size(213, 21)
        Me.CmbCanAddInSession.Sorted = True
        Me.CmbCanAddInSession.TabIndex = 17
        Me.CmbCanAddInSession.Visible = False
        '
        'CmbCanRestore
        '
        Me.CmbCanRestore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanRestore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanRestore.FormattingEnabled = True
        Me.CmbCanRestore.Location = New System.Drawing.Point(112, 103)
        Me.CmbCanRestore.Name = "CmbCanRestore"
        Me.CmbCanRestore.Size = New System.Drawing.Size(211, 21)
        Me.CmbCanRestore.Sorted = True
        Me.CmbCanRestore.TabIndex = 9
        '
        'CmbCanImport
        '
        Me.CmbCanImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanImport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanImport.FormattingEnabled = True
        Me.CmbCanImport.Location = New System.Drawing.Point(112, 128)
        Me.CmbCanImport.Name = "CmbCanImport"
        Me.CmbCanImport.Size = New System.Drawing.Size(211, 21)
        Me.CmbCanImport.Sorted = True
        Me.CmbCanImport.TabIndex = 11
        '
        'CmbCanExport
        '
        Me.CmbCanExport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanExport.FormattingEnabled = True
        Me.CmbCanExport.Location = New System.Drawing.Point(112, 153)
        Me.CmbCanExport.Name = "CmbCanExport"
        Me.CmbCanExport.Size = New System.Drawing.Size(211, 21)
        Me.CmbCanExport.Sorted = True
        Me.CmbCanExport.TabIndex = 13
        '
        'CmbAdministrator
        '
        Me.CmbAdministrator.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbAdministrator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAdministrator.FormattingEnabled = True
        Me.CmbAdministrator.Location = New System.Drawing.Point(438, 3)
        Me.CmbAdministrator.Name = "CmbAdministrator"
        Me.CmbAdministrator.Size = New System.Drawing.Size(213, 21)
        Me.CmbAdministrator.Sorted = True
        Me.CmbAdministrator.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Can View"
        '
        'CmbCanDeleteInSession
        '
        Me.CmbCanDeleteInSession.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanDeleteInSession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanDeleteInSession.FormattingEnabled = True
        Me.CmbCanDeleteInSession.Location = New System.Drawing.Point(438, 28)
        Me.CmbCanDeleteInSession.Name = "CmbCanDeleteInSession"
        Me.CmbCanDeleteInSession.Size = New System.Drawing.Size(213, 21)
        Me.CmbCanDeleteInSession.Sorted = True
        Me.CmbCanDeleteInSession.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.Location = New System.Drawing.Point(329, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "CanDeleteInSession"
        '
        'CmbCanModifyInSession
        '
        Me.CmbCanModifyInSession.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanModifyInSession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanModifyInSession.FormattingEnabled = True
        Me.CmbCanModifyInSession.Location = New System.Drawing.Point(438, 53)
        Me.CmbCanModifyInSession.Name = "CmbCanModifyInSession"
        Me.CmbCanModifyInSession.Size = New System.Drawing.Size(213, 21)
        Me.CmbCanModifyInSession.Sorted = True
        Me.CmbCanModifyInSession.TabIndex = 21
        '
        'CmbSensitiveReport
        '
        Me.CmbSensitiveReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSensitiveReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSensitiveReport.FormattingEnabled = True
        Me.CmbSensitiveReport.Location = New System.Drawing.Point(438, 78)
        Me.CmbSensitiveReport.Name = "CmbSensitiveReport"
        Me.CmbSensitiveReport.Size = New System.Drawing.Size(213, 21)
        Me.CmbSensitiveReport.Sorted = True
        Me.CmbSensitiveReport.TabIndex = 23
        '
        'CmbCanPrint
        '
        Me.CmbCanPrint.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCanPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanPrint.FormattingEnabled = True
        Me.CmbCanPrint.Location = New System.Drawing.Point(438, 103)
        Me.CmbCanPrint.Name = "CmbCanPrint"
        Me.CmbCanPrint.Size = New System.Drawing.Size(213, 21)
        Me.CmbCanPrint.Sorted = True
        Me.CmbCanPrint.TabIndex = 25
        '
        'ComboBox14
        '
        Me.ComboBox14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Enabled = False
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(438, 153)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(213, 21)
        Me.ComboBox14.Sorted = True
        Me.ComboBox14.TabIndex = 27
        Me.ComboBox14.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label8.Location = New System.Drawing.Point(329, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "CanModifyInSession"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label10.Location = New System.Drawing.Point(329, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Can Add in session"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label12.Location = New System.Drawing.Point(329, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Sensitive Report"
        '
        'TxtPassword
        '
        Me.TxtPassword.Location = New System.Drawing.Point(124, 49)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.Size = New System.Drawing.Size(207, 20)
        Me.TxtPassword.TabIndex = 5
        Me.TxtPassword.UseSystemPasswordChar = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "User Name"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Password"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(344, 307)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(153, 32)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(513, 307)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(153, 32)
        Me.BtnClose.TabIndex = 12
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnAddUser
        '
        Me.BtnAddUser.Location = New System.Drawing.Point(176, 307)
        Me.BtnAddUser.Name = "BtnAddUser"
        Me.BtnAddUser.Size = New System.Drawing.Size(153, 32)
        Me.BtnAddUser.TabIndex = 11
        Me.BtnAddUser.Text = "Add User"
        Me.BtnAddUser.UseVisualStyleBackColor = True
        '
        'TxtPassword1
        '
        Me.TxtPassword1.Location = New System.Drawing.Point(124, 75)
        Me.TxtPassword1.Name = "TxtPassword1"
        Me.TxtPassword1.Size = New System.Drawing.Size(207, 20)
        Me.TxtPassword1.TabIndex = 7
        Me.TxtPassword1.UseSystemPasswordChar = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 82)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Confirm Password"
        '
        'CmbUserName
        '
        Me.CmbUserName.FormattingEnabled = True
        Me.CmbUserName.Location = New System.Drawing.Point(124, 22)
        Me.CmbUserName.Name = "CmbUserName"
        Me.CmbUserName.Size = New System.Drawing.Size(205, 21)
        Me.CmbUserName.TabIndex = 1
        '
        'BtnDeleteUser
        '
        Me.BtnDeleteUser.Enabled = False
        Me.BtnDeleteUser.Location = New System.Drawing.Point(12, 307)
        Me.BtnDeleteUser.Name = "BtnDeleteUser"
        Me.BtnDeleteUser.Size = New System.Drawing.Size(153, 32)
        Me.BtnDeleteUser.TabIndex = 10
        Me.BtnDeleteUser.Text = "Delete User"
        Me.BtnDeleteUser.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(353, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Full Name"
        '
        'TxtFullName
        '
        Me.TxtFullName.Location = New System.Drawing.Point(459, 27)
        Me.TxtFullName.Name = "TxtFullName"
        Me.TxtFullName.Size = New System.Drawing.Size(207, 20)
        Me.TxtFullName.TabIndex = 3
        '
        'User_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 368)
        Me.Controls.Add(Me.CmbUserName)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnDeleteUser)
        Me.Controls.Add(Me.BtnAddUser)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TxtPassword1)
        Me.Controls.Add(Me.TxtFullName)
        Me.Controls.Add(Me.TxtPassword)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "User_Manager"
        Me.ShowInTaskbar = False
        Me.Text = "Privileges of Using Software"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CmbCanAdd As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanModify As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanDelete As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanBackup As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanRestore As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanImport As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanExport As System.Windows.Forms.ComboBox
    Friend WithEvents CmbAdministrator As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanAddInSession As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanDeleteInSession As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanModifyInSession As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSensitiveReport As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCanPrint As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnAddUser As System.Windows.Forms.Button
    Friend WithEvents TxtPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CmbUserName As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDeleteUser As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtFullName As System.Windows.Forms.TextBox
End Class
