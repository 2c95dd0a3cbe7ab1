<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class School_Unit_Manager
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
        Me.Lnk_Unit = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SubPanel = New System.Windows.Forms.Panel()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Add = New System.Windows.Forms.Button()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_Hierachy = New System.Windows.Forms.Label()
        Me.Lbl_Complete = New System.Windows.Forms.Label()
        Me.Txt_ID = New System.Windows.Forms.TextBox()
        Me.Txt_Name = New System.Windows.Forms.TextBox()
        Me.Txt_Hierachy = New System.Windows.Forms.TextBox()
        Me.Txt_Min = New System.Windows.Forms.TextBox()
        Me.Txt_Complete = New System.Windows.Forms.TextBox()
        Me.Txt_Unit_ID = New System.Windows.Forms.TextBox()
        Me.Cmb_Parent = New System.Windows.Forms.ComboBox()
        Me.Txt_Parent_ID = New System.Windows.Forms.TextBox()
        Me.Cmb_Unit = New System.Windows.Forms.ComboBox()
        Me.Lbl_Name = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_Parent = New System.Windows.Forms.Label()
        Me.Lbl_ID = New System.Windows.Forms.Label()
        Me.Lbl_Unit = New System.Windows.Forms.Label()
        Me.Lbl_ParentID = New System.Windows.Forms.Label()
        Me.Lbl_UnitTID = New System.Windows.Forms.Label()
        Me.Txt_Max_Unit = New System.Windows.Forms.TextBox()
        Me.SubPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lnk_Unit
        '
        Me.Lnk_Unit.AutoSize = True
        Me.Lnk_Unit.Location = New System.Drawing.Point(96, 224)
        Me.Lnk_Unit.Name = "Lnk_Unit"
        Me.Lnk_Unit.Size = New System.Drawing.Size(100, 13)
        Me.Lnk_Unit.TabIndex = 2
        Me.Lnk_Unit.TabStop = True
        Me.Lnk_Unit.Text = "Update Units Listing"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(276, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Action:"
        '
        'SubPanel
        '
        Me.SubPanel.Controls.Add(Me.Btn_Close)
        Me.SubPanel.Controls.Add(Me.Btn_Add)
        Me.SubPanel.Controls.Add(Me.Btn_Edit)
        Me.SubPanel.Controls.Add(Me.Btn_Delete)
        Me.SubPanel.Controls.Add(Me.Btn_Save)
        Me.SubPanel.Location = New System.Drawing.Point(279, 113)
        Me.SubPanel.Name = "SubPanel"
        Me.SubPanel.Size = New System.Drawing.Size(204, 108)
        Me.SubPanel.TabIndex = 1
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(19, 69)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(177, 23)
        Me.Btn_Close.TabIndex = 4
        Me.Btn_Close.Text = "Cancel + Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Add
        '
        Me.Btn_Add.Location = New System.Drawing.Point(19, 7)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Add.TabIndex = 0
        Me.Btn_Add.Text = "Add"
        Me.Btn_Add.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Location = New System.Drawing.Point(121, 40)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Edit.TabIndex = 3
        Me.Btn_Edit.Text = "Edit"
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Location = New System.Drawing.Point(121, 7)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Delete.TabIndex = 1
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Enabled = False
        Me.Btn_Save.Location = New System.Drawing.Point(19, 40)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Save.TabIndex = 2
        Me.Btn_Save.Text = "Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Label2)
        Me.MainPanel.Controls.Add(Me.Lbl_Hierachy)
        Me.MainPanel.Controls.Add(Me.Lbl_Complete)
        Me.MainPanel.Controls.Add(Me.Txt_ID)
        Me.MainPanel.Controls.Add(Me.Txt_Name)
        Me.MainPanel.Controls.Add(Me.Txt_Hierachy)
        Me.MainPanel.Controls.Add(Me.Txt_Max_Unit)
        Me.MainPanel.Controls.Add(Me.Txt_Min)
        Me.MainPanel.Controls.Add(Me.Txt_Complete)
        Me.MainPanel.Controls.Add(Me.Txt_Unit_ID)
        Me.MainPanel.Controls.Add(Me.Cmb_Parent)
        Me.MainPanel.Controls.Add(Me.Txt_Parent_ID)
        Me.MainPanel.Controls.Add(Me.Cmb_Unit)
        Me.MainPanel.Controls.Add(Me.Lbl_Name)
        Me.MainPanel.Controls.Add(Me.Label3)
        Me.MainPanel.Controls.Add(Me.Lbl_Parent)
        Me.MainPanel.Controls.Add(Me.Lbl_ID)
        Me.MainPanel.Controls.Add(Me.Lbl_Unit)
        Me.MainPanel.Controls.Add(Me.Lbl_ParentID)
        Me.MainPanel.Controls.Add(Me.Lbl_UnitTID)
        Me.MainPanel.Location = New System.Drawing.Point(9, 31)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(474, 190)
        Me.MainPanel.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(256, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "SIS Credits Earned"
        '
        'Lbl_Hierachy
        '
        Me.Lbl_Hierachy.AutoSize = True
        Me.Lbl_Hierachy.Location = New System.Drawing.Point(10, 168)
        Me.Lbl_Hierachy.Name = "Lbl_Hierachy"
        Me.Lbl_Hierachy.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_Hierachy.TabIndex = 16
        Me.Lbl_Hierachy.Text = "Hierarchy"
        '
        'Lbl_Complete
        '
        Me.Lbl_Complete.AutoSize = True
        Me.Lbl_Complete.Location = New System.Drawing.Point(256, 6)
        Me.Lbl_Complete.Name = "Lbl_Complete"
        Me.Lbl_Complete.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_Complete.TabIndex = 12
        Me.Lbl_Complete.Text = "Course Completion %"
        '
        'Txt_ID
        '
        Me.Txt_ID.Location = New System.Drawing.Point(79, 3)
        Me.Txt_ID.Name = "Txt_ID"
        Me.Txt_ID.Size = New System.Drawing.Size(168, 20)
        Me.Txt_ID.TabIndex = 1
        '
        'Txt_Name
        '
        Me.Txt_Name.Location = New System.Drawing.Point(79, 29)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.Size = New System.Drawing.Size(168, 20)
        Me.Txt_Name.TabIndex = 3
        '
        'Txt_Hierachy
        '
        Me.Txt_Hierachy.Enabled = False
        Me.Txt_Hierachy.Location = New System.Drawing.Point(79, 161)
        Me.Txt_Hierachy.Name = "Txt_Hierachy"
        Me.Txt_Hierachy.Size = New System.Drawing.Size(168, 20)
        Me.Txt_Hierachy.TabIndex = 17
        '
        'Txt_Min
        '
        Me.Txt_Min.Location = New System.Drawing.Point(375, 29)
        Me.Txt_Min.Name = "Txt_Min"
        Me.Txt_Min.Size = New System.Drawing.Size(91, 20)
        Me.Txt_Min.TabIndex = 15
        '
        'Txt_Complete
        '
        Me.Txt_Complete.Location = New System.Drawing.Point(375, 3)
        Me.Txt_Complete.Name = "Txt_Complete"
        Me.Txt_Complete.Size = New System.Drawing.Size(91, 20)
        Me.Txt_Complete.TabIndex = 13
        '
        'Txt_Unit_ID
        '
        Me.Txt_Unit_ID.Enabled = False
        Me.Txt_Unit_ID.Location = New System.Drawing.Point(79, 55)
        Me.Txt_Unit_ID.Name = "Txt_Unit_ID"
        Me.Txt_Unit_ID.Size = New System.Drawing.Size(168, 20)
        Me.Txt_Unit_ID.TabIndex = 5
        '
        'Cmb_Parent
        '
        Me.Cmb_Parent.FormattingEnabled = True
        Me.Cmb_Parent.Location = New System.Drawing.Point(79, 134)
        Me.Cmb_Parent.Name = "Cmb_Parent"
        Me.Cmb_Parent.Size = New System.Drawing.Size(168, 21)
        Me.Cmb_Parent.Sorted = True
        Me.Cmb_Parent.TabIndex = 11
        '
        'Txt_Parent_ID
        '
        Me.Txt_Parent_ID.Enabled = False
        Me.Txt_Parent_ID.Location = New System.Drawing.Point(79, 108)
        Me.Txt_Parent_ID.Name = "Txt_Parent_ID"
        Me.Txt_Parent_ID.Size = New System.Drawing.Size(168, 20)
        Me.Txt_Parent_ID.TabIndex = 9
        '
        'Cmb_Unit
        '
        Me.Cmb_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Unit.FormattingEnabled = True
        Me.Cmb_Unit.Location = New System.Drawing.Point(79, 81)
        Me.Cmb_Unit.Name = "Cmb_Unit"
        Me.Cmb_Unit.Size = New System.Drawing.Size(168, 21)
        Me.Cmb_Unit.Sorted = True
        Me.Cmb_Unit.TabIndex = 7
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.Location = New System.Drawing.Point(7, 36)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(39, 13)
        Me.Lbl_Name.TabIndex = 2
        Me.Lbl_Name.Text = "Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(256, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Minimum Required"
        '
        'Lbl_Parent
        '
        Me.Lbl_Parent.AutoSize = True
        Me.Lbl_Parent.Location = New System.Drawing.Point(8, 142)
        Me.Lbl_Parent.Name = "Lbl_Parent"
        Me.Lbl_Parent.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_Parent.TabIndex = 10
        Me.Lbl_Parent.Text = "Parent Unit"
        '
        'Lbl_ID
        '
        Me.Lbl_ID.AutoSize = True
        Me.Lbl_ID.Location = New System.Drawing.Point(7, 10)
        Me.Lbl_ID.Name = "Lbl_ID"
        Me.Lbl_ID.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_ID.TabIndex = 0
        Me.Lbl_ID.Text = "ID#"
        '
        'Lbl_Unit
        '
        Me.Lbl_Unit.AutoSize = True
        Me.Lbl_Unit.Location = New System.Drawing.Point(5, 89)
        Me.Lbl_Unit.Name = "Lbl_Unit"
        Me.Lbl_Unit.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_Unit.TabIndex = 6
        Me.Lbl_Unit.Text = "Unit Name"
        '
        'Lbl_ParentID
        '
        Me.Lbl_ParentID.AutoSize = True
        Me.Lbl_ParentID.Location = New System.Drawing.Point(8, 115)
        Me.Lbl_ParentID.Name = "Lbl_ParentID"
        Me.Lbl_ParentID.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_ParentID.TabIndex = 8
        Me.Lbl_ParentID.Text = "Unit Type"
        '
        'Lbl_UnitTID
        '
        Me.Lbl_UnitTID.AutoSize = True
        Me.Lbl_UnitTID.Location = New System.Drawing.Point(7, 62)
        Me.Lbl_UnitTID.Name = "Lbl_UnitTID"
        Me.Lbl_UnitTID.Size = New System.Drawing.Size(67, 13)
        Me.Lbl_UnitTID.TabIndex = 4
        Me.Lbl_UnitTID.Text = "Maximum Use"
        '
        'Txt_Max_Unit
        '
        Me.Txt_Max_Unit.Location = New System.Drawing.Point(375, 55)
        Me.Txt_Max_Unit.Name = "Txt_Max_Unit"
        Me.Txt_Max_Unit.Size = New System.Drawing.Size(91, 20)
        Me.Txt_Max_Unit.TabIndex = 16
        '
        'School_Unit_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 249)
        Me.Controls.Add(Me.SubPanel)
        Me.Controls.Add(Me.Lnk_Unit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "School_Unit_Manager"
        Me.ShowInTaskbar = False
        Me.Text = "School Unit Manager"
        Me.SubPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lnk_Unit As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SubPanel As System.Windows.Forms.Panel
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Hierachy As System.Windows.Forms.Label
    Friend WithEvents Lbl_Complete As System.Windows.Forms.Label
    Friend WithEvents Txt_ID As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Hierachy As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Min As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Complete As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Unit_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Parent As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Parent_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Lbl_Parent As System.Windows.Forms.Label
    Friend WithEvents Lbl_ID As System.Windows.Forms.Label
    Friend WithEvents Lbl_Unit As System.Windows.Forms.Label
    Friend WithEvents Lbl_ParentID As System.Windows.Forms.Label
    Friend WithEvents Lbl_UnitTID As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Max_Unit As System.Windows.Forms.TextBox
End Class
