<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Student_Manager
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
        Me.PictureStudent = New System.Windows.Forms.PictureBox
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LblCgpa = New System.Windows.Forms.Label
        Me.LblGpa = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Lbl = New System.Windows.Forms.Label
        Me.LblSubjectGrade = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtTUnits = New System.Windows.Forms.TextBox
        Me.TxtTgp = New System.Windows.Forms.TextBox
        Me.LblTgp = New System.Windows.Forms.Label
        Me.Lbl_TUnits = New System.Windows.Forms.Label
        Me.LblCredits = New System.Windows.Forms.Label
        Me.BtnCalc = New System.Windows.Forms.Button
        Me.DpDob = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LblSex = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblStudentId = New System.Windows.Forms.Label
        Me.CmbSex = New System.Windows.Forms.ComboBox
        Me.CmbYear = New System.Windows.Forms.ComboBox
        Me.CmbDiscipline = New System.Windows.Forms.ComboBox
        Me.CmbStudentId = New System.Windows.Forms.ComboBox
        Me.TxtAddress = New System.Windows.Forms.TextBox
        Me.TxtGraduationYear = New System.Windows.Forms.TextBox
        Me.TxtEntryYear = New System.Windows.Forms.TextBox
        Me.TxtLastName = New System.Windows.Forms.TextBox
        Me.TxtFirstName = New System.Windows.Forms.TextBox
        Me.TxtNextOfKin = New System.Windows.Forms.TextBox
        Me.LabelGridCaption = New System.Windows.Forms.Label
        Me.GridStudents = New System.Windows.Forms.DataGridView
        Me.BtnModifyCourses = New System.Windows.Forms.Button
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.Ofd = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.PictureStudent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GridStudents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureStudent
        '
        Me.PictureStudent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureStudent.Enabled = False
        Me.PictureStudent.Location = New System.Drawing.Point(540, 3)
        Me.PictureStudent.Name = "PB_Student"
        Me.PictureStudent.Size = New System.Drawing.Size(167, 182)
        Me.PictureStudent.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureStudent.TabIndex = 0
        Me.PictureStudent.TabStop = False
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.Panel3)
        Me.PanelMain.Controls.Add(Me.Panel2)
        Me.PanelMain.Controls.Add(Me.BtnCalc)
        Me.PanelMain.Controls.Add(Me.DpDob)
        Me.PanelMain.Controls.Add(Me.Label11)
        Me.PanelMain.Controls.Add(Me.Label5)
        Me.PanelMain.Controls.Add(Me.Label10)
        Me.PanelMain.Controls.Add(Me.Label4)
        Me.PanelMain.Controls.Add(Me.Label9)
        Me.PanelMain.Controls.Add(Me.LblSex)
        Me.PanelMain.Controls.Add(Me.Label8)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label7)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.LblStudentId)
        Me.PanelMain.Controls.Add(Me.CmbSex)
        Me.PanelMain.Controls.Add(Me.CmbYear)
        Me.PanelMain.Controls.Add(Me.CmbDiscipline)
        Me.PanelMain.Controls.Add(Me.CmbStudentId)
        Me.PanelMain.Controls.Add(Me.TxtAddress)
        Me.PanelMain.Controls.Add(Me.TxtGraduationYear)
        Me.PanelMain.Controls.Add(Me.TxtEntryYear)
        Me.PanelMain.Controls.Add(Me.TxtLastName)
        Me.PanelMain.Controls.Add(Me.TxtFirstName)
        Me.PanelMain.Controls.Add(Me.TxtNextOfKin)
        Me.PanelMain.Controls.Add(Me.LabelGridCaption)
        Me.PanelMain.Controls.Add(Me.GridStudents)
        Me.PanelMain.Controls.Add(Me.PictureStudent)
        Me.PanelMain.Location = New System.Drawing.Point(11, 40)
        Me.PanelMain.Name = "Panel1"
        Me.PanelMain.Size = New System.Drawing.Size(710, 380)
        Me.PanelMain.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.LblCgpa)
        Me.Panel3.Controls.Add(Me.LblGpa)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Lbl)
        Me.Panel3.Controls.Add(Me.LblSubjectGrade)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(275, 172)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(243, 68)
        Me.Panel3.TabIndex = 32
        '
        'LblCgpa
        '
        Me.LblCgpa.AutoSize = True
        Me.LblCgpa.Location = New System.Drawing.Point(90, 22)
        Me.LblCgpa.Name = "lbl_CGPA"
        Me.LblCgpa.Size = New System.Drawing.Size(0, 13)
        Me.LblCgpa.TabIndex = 3
        '
        'LblGpa
        '
        Me.LblGpa.AutoSize = True
        Me.LblGpa.Location = New System.Drawing.Point(90, 2)
        Me.LblGpa.Name = "lbl_GPA"
        Me.LblGpa.Size = New System.Drawing.Size(0, 13)
        Me.LblGpa.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(3, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "CGPA:"
        '
        'Lbl
        '
        Me.Lbl.AutoSize = True
        Me.Lbl.Enabled = False
        Me.Lbl.Location = New System.Drawing.Point(3, 2)
        Me.Lbl.Name = "lbl"
        Me.Lbl.Size = New System.Drawing.Size(35, 13)
        Me.Lbl.TabIndex = 0
        Me.Lbl.Text = "GPA:"
        '
        'LblSubjectGrade
        '
        Me.LblSubjectGrade.AutoSize = True
        Me.LblSubjectGrade.Location = New System.Drawing.Point(92, 41)
        Me.LblSubjectGrade.Name = "lbl_Subject_Grade"
        Me.LblSubjectGrade.Size = New System.Drawing.Size(0, 13)
        Me.LblSubjectGrade.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(3, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Next Of Kin :"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TxtTUnits)
        Me.Panel2.Controls.Add(Me.TxtTgp)
        Me.Panel2.Controls.Add(Me.LblTgp)
        Me.Panel2.Controls.Add(Me.Lbl_TUnits)
        Me.Panel2.Controls.Add(Me.LblCredits)
        Me.Panel2.Location = New System.Drawing.Point(11, 172)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(229, 68)
        Me.Panel2.TabIndex = 31
        '
        'TxtTUnits
        '
        Me.TxtTUnits.Enabled = False
        Me.TxtTUnits.Location = New System.Drawing.Point(107, 41)
        Me.TxtTUnits.Name = "Txt_TUnits"
        Me.TxtTUnits.Size = New System.Drawing.Size(112, 20)
        Me.TxtTUnits.TabIndex = 4
        '
        'TxtTgp
        '
        Me.TxtTgp.Enabled = False
        Me.TxtTgp.Location = New System.Drawing.Point(107, 15)
        Me.TxtTgp.Name = "Txt_TGP"
        Me.TxtTgp.Size = New System.Drawing.Size(112, 20)
        Me.TxtTgp.TabIndex = 2
        '
        'LblTgp
        '
        Me.LblTgp.AutoSize = True
        Me.LblTgp.Location = New System.Drawing.Point(3, 23)
        Me.LblTgp.Name = "Lbl_TGP"
        Me.LblTgp.Size = New System.Drawing.Size(95, 13)
        Me.LblTgp.TabIndex = 1
        Me.LblTgp.Text = "Year Group :"
        '
        'Lbl_TUnits
        '
        Me.Lbl_TUnits.AutoSize = True
        Me.Lbl_TUnits.Location = New System.Drawing.Point(4, 49)
        Me.Lbl_TUnits.Name = "Lbl_TUnits"
        Me.Lbl_TUnits.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_TUnits.TabIndex = 3
        Me.Lbl_TUnits.Text = "Semesters:"
        '
        'LblCredits
        '
        Me.LblCredits.AutoSize = True
        Me.LblCredits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCredits.Location = New System.Drawing.Point(4, 0)
        Me.LblCredits.Name = "Lbl_Credits"
        Me.LblCredits.Size = New System.Drawing.Size(46, 13)
        Me.LblCredits.TabIndex = 0
        Me.LblCredits.Text = "Bio Data"
        '
        'BtnCalc
        '
        Me.BtnCalc.Location = New System.Drawing.Point(540, 192)
        Me.BtnCalc.Name = "Btn_Calc"
        Me.BtnCalc.Size = New System.Drawing.Size(163, 23)
        Me.BtnCalc.TabIndex = 29
        Me.BtnCalc.Text = "Print Transcript"
        Me.BtnCalc.UseVisualStyleBackColor = True
        '
        'DpDob
        '
        Me.DpDob.CustomFormat = ""
        Me.DpDob.Enabled = False
        Me.DpDob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpDob.Location = New System.Drawing.Point(84, 88)
        Me.DpDob.Name = "DP_DOB"
        Me.DpDob.Size = New System.Drawing.Size(156, 20)
        Me.DpDob.TabIndex = 7
        Me.DpDob.Value = New Date(2009, 1, 17, 0, 0, 0, 0)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(272, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Year:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Gender:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(272, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Code of Courses:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "DOB:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(272, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Discipline:"
        '
        'LblSex
        '
        Me.LblSex.AutoSize = True
        Me.LblSex.Location = New System.Drawing.Point(272, 45)
        Me.LblSex.Name = "Lbl_Sex"
        Me.LblSex.Size = New System.Drawing.Size(25, 13)
        Me.LblSex.TabIndex = 12
        Me.LblSex.Text = "Sex:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(272, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Year Of E"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Address 1:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(272, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Next Of Kin:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "First name"
        '
        'LblStudentId
        '
        Me.LblStudentId.AutoSize = True
        Me.LblStudentId.Location = New System.Drawing.Point(8, 21)
        Me.LblStudentId.Name = "Lbl_Student_ID"
        Me.LblStudentId.Size = New System.Drawing.Size(58, 13)
        Me.LblStudentId.TabIndex = 0
        Me.LblStudentId.Text = "Last name"
        '
        'CmbSex
        '
        Me.CmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSex.Enabled = False
        Me.CmbSex.FormattingEnabled = True
        Me.CmbSex.Location = New System.Drawing.Point(362, 38)
        Me.CmbSex.Name = "Cmb_Sex"
        Me.CmbSex.Size = New System.Drawing.Size(156, 21)
        Me.CmbSex.TabIndex = 13
        '
        'CmbYear
        '
        Me.CmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbYear.Enabled = False
        Me.CmbYear.FormattingEnabled = True
        Me.CmbYear.Location = New System.Drawing.Point(362, 142)
        Me.CmbYear.Name = "Txt_Year"
        Me.CmbYear.Size = New System.Drawing.Size(156, 21)
        Me.CmbYear.TabIndex = 21
        '
        'CmbDiscipline
        '
        Me.CmbDiscipline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDiscipline.Enabled = False
        Me.CmbDiscipline.FormattingEnabled = True
        Me.CmbDiscipline.Location = New System.Drawing.Point(362, 64)
        Me.CmbDiscipline.Name = "Cmb_Discipline"
        Me.CmbDiscipline.Size = New System.Drawing.Size(156, 21)
        Me.CmbDiscipline.TabIndex = 15
        '
        'CmbStudentId
        '
        Me.CmbStudentId.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.CmbStudentId, "Student_Manager")
        Me.HelpProvider1.SetHelpNavigator(Me.CmbStudentId, System.Windows.Forms.HelpNavigator.Index)
        Me.CmbStudentId.Location = New System.Drawing.Point(84, 13)
        Me.CmbStudentId.Name = "Cmb_Student_ID"
        Me.HelpProvider1.SetShowHelp(Me.CmbStudentId, True)
        Me.CmbStudentId.Size = New System.Drawing.Size(156, 21)
        Me.CmbStudentId.TabIndex = 1
        '
        'TxtAddress
        '
        Me.TxtAddress.Enabled = False
        Me.TxtAddress.Location = New System.Drawing.Point(84, 114)
        Me.TxtAddress.Multiline = True
        Me.TxtAddress.Name = "Txt_Address"
        Me.TxtAddress.Size = New System.Drawing.Size(156, 49)
        Me.TxtAddress.TabIndex = 9
        '
        'TxtGraduationYear
        '
        Me.TxtGraduationYear.Enabled = False
        Me.TxtGraduationYear.Location = New System.Drawing.Point(362, 117)
        Me.TxtGraduationYear.Name = "Txt_Graduation_Year"
        Me.TxtGraduationYear.Size = New System.Drawing.Size(156, 20)
        Me.TxtGraduationYear.TabIndex = 19
        '
        'TxtEntryYear
        '
        Me.TxtEntryYear.Enabled = False
        Me.TxtEntryYear.Location = New System.Drawing.Point(362, 91)
        Me.TxtEntryYear.Name = "Txt_Entry_Year"
        Me.TxtEntryYear.Size = New System.Drawing.Size(156, 20)
        Me.TxtEntryYear.TabIndex = 17
        '
        'TxtLastName
        '
        Me.TxtLastName.Enabled = False
        Me.TxtLastName.Location = New System.Drawing.Point(84, 64)
        Me.TxtLastName.Name = "Txt_Last_Name"
        Me.TxtLastName.Size = New System.Drawing.Size(156, 20)
        Me.TxtLastName.TabIndex = 5
        '
        'TxtFirstName
        '
        Me.TxtFirstName.Enabled = False
        Me.TxtFirstName.Location = New System.Drawing.Point(84, 40)
        Me.TxtFirstName.Name = "Txt_First_Name"
        Me.TxtFirstName.Size = New System.Drawing.Size(156, 20)
        Me.TxtFirstName.TabIndex = 3
        '
        'TxtNextOfKin
        '
        Me.TxtNextOfKin.Enabled = False
        Me.TxtNextOfKin.Location = New System.Drawing.Point(362, 13)
        Me.TxtNextOfKin.Name = "Txt_Next_Of_Kin"
        Me.TxtNextOfKin.Size = New System.Drawing.Size(156, 20)
        Me.TxtNextOfKin.TabIndex = 11
        '
        'LabelGridCaption
        '
        Me.LabelGridCaption.AutoSize = True
        Me.LabelGridCaption.Location = New System.Drawing.Point(8, 243)
        Me.LabelGridCaption.Name = "Lbl_Grid_Label"
        Me.LabelGridCaption.Size = New System.Drawing.Size(73, 13)
        Me.LabelGridCaption.TabIndex = 28
        Me.LabelGridCaption.Text = "Courses List:"
        '
        'GridStudents
        '
        Me.GridStudents.AllowUserToAddRows = False
        Me.GridStudents.AllowUserToDeleteRows = False
        Me.GridStudents.AllowUserToOrderColumns = True
        Me.GridStudents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridStudents.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridStudents.Location = New System.Drawing.Point(10, 259)
        Me.GridStudents.Name = "DG_Student"
        Me.GridStudents.Size = New System.Drawing.Size(697, 118)
        Me.GridStudents.TabIndex = 30
        '
        'BtnModifyCourses
        '
        Me.BtnModifyCourses.Location = New System.Drawing.Point(21, 426)
        Me.BtnModifyCourses.Name = "Btn_Modify_Courses"
        Me.BtnModifyCourses.Size = New System.Drawing.Size(103, 23)
        Me.BtnModifyCourses.TabIndex = 1
        Me.BtnModifyCourses.Text = "Enroll Courses"
        Me.BtnModifyCourses.UseVisualStyleBackColor = True
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Location = New System.Drawing.Point(139, 426)
        Me.BtnRefresh.Name = "Btn_Refresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(103, 23)
        Me.BtnRefresh.TabIndex = 2
        Me.BtnRefresh.Text = "Refresh"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(257, 426)
        Me.BtnAdd.Name = "Btn_Add"
        Me.BtnAdd.Size = New System.Drawing.Size(103, 23)
        Me.BtnAdd.TabIndex = 3
        Me.BtnAdd.Text = "Add New"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(375, 426)
        Me.BtnDelete.Name = "Btn_Delete"
        Me.BtnDelete.Size = New System.Drawing.Size(103, 23)
        Me.BtnDelete.TabIndex = 4
        Me.BtnDelete.Text = "Delete Record"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(493, 426)
        Me.BtnEdit.Name = "Btn_Edit"
        Me.BtnEdit.Size = New System.Drawing.Size(103, 23)
        Me.BtnEdit.TabIndex = 5
        Me.BtnEdit.Text = "Update"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(611, 426)
        Me.BtnClose.Name = "Btn_Close"
        Me.BtnClose.Size = New System.Drawing.Size(103, 23)
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Ofd
        '
        Me.Ofd.DefaultExt = "jpg"
        Me.Ofd.Filter = "jpeg files|*.jpg|bmp files|*.bmp|All Files|*.*"
        Me.Ofd.Title = "Select Student Photo"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vellelor_selnezo_help.chm"
        '
        'Student_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 452)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.BtnModifyCourses)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Student_Manager")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Find)
        Me.MaximizeBox = False
        Me.Name = "Student_Manager"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Student Manager"
        CType(Me.PictureStudent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.GridStudents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureStudent As System.Windows.Forms.PictureBox
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents GridStudents As System.Windows.Forms.DataGridView
    Friend WithEvents LabelGridCaption As System.Windows.Forms.Label
    Friend WithEvents TxtGraduationYear As System.Windows.Forms.TextBox
    Friend WithEvents TxtEntryYear As System.Windows.Forms.TextBox
    Friend WithEvents TxtNextOfKin As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblStudentId As System.Windows.Forms.Label
    Friend WithEvents CmbStudentId As System.Windows.Forms.ComboBox
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtLastName As System.Windows.Forms.TextBox
    Friend WithEvents TxtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents CmbDiscipline As System.Windows.Forms.ComboBox
    Friend WithEvents BtnModifyCourses As System.Windows.Forms.Button
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents DpDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents Ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LblSex As System.Windows.Forms.Label
    Friend WithEvents CmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents CmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents LblGpa As System.Windows.Forms.Label
    Friend WithEvents Lbl As System.Windows.Forms.Label
    Friend WithEvents LblSubjectGrade As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblCgpa As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BtnCalc As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtTUnits As System.Windows.Forms.TextBox
    Friend WithEvents TxtTgp As System.Windows.Forms.TextBox
    Friend WithEvents LblTgp As System.Windows.Forms.Label
    Friend WithEvents Lbl_TUnits As System.Windows.Forms.Label
    Friend WithEvents LblCredits As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
