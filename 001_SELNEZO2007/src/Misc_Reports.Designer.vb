<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Misc_Reports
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DG_Misc = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Txt_Filter3_Search = New System.Windows.Forms.TextBox()
        Me.Txt_Filter2_Search = New System.Windows.Forms.TextBox()
        Me.Txt_Filter1_Search = New System.Windows.Forms.TextBox()
        Me.Btn_Preview = New System.Windows.Forms.Button()
        Me.Btn_Generate = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmb_Filter3_Crit = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter2_Crit = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter2 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter3_Op = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter2_Op = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter1_Op = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter1_Crit = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filter1 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Base = New System.Windows.Forms.ComboBox()
        Me.CB_GP = New System.Windows.Forms.CheckBox()
        Me.Panel2.SuspendLayout()
        CType(Me.DG_Misc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DG_Misc)
        Me.Panel2.Location = New System.Drawing.Point(0, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(436, 351)
        Me.Panel2.TabIndex = 0
        Me.DG_Misc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Misc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG_Misc.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Misc.Location = New System.Drawing.Point(0, 0)
        Me.DG_Misc.Name = "DG_Misc"
        Me.DG_Misc.Size = New System.Drawing.Size(436, 351)
        Me.DG_Misc.TabIndex = 0
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.CB_GP)
        Me.Panel3.Controls.Add(Me.Txt_Filter3_Search)
        Me.Panel3.Controls.Add(Me.Txt_Filter2_Search)
        Me.Panel3.Controls.Add(Me.Txt_Filter1_Search)
        Me.Panel3.Controls.Add(Me.Btn_Preview)
        Me.Panel3.Controls.Add(Me.Btn_Generate)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Cmb_Filter3_Crit)
        Me.Panel3.Controls.Add(Me.Cmb_Filter3)
        Me.Panel3.Controls.Add(Me.Cmb_Filter2_Crit)
        Me.Panel3.Controls.Add(Me.Cmb_Filter2)
        Me.Panel3.Controls.Add(Me.Cmb_Filter3_Op)
        Me.Panel3.Controls.Add(Me.Cmb_Filter2_Op)
        Me.Panel3.Controls.Add(Me.Cmb_Filter1_Op)
        Me.Panel3.Controls.Add(Me.Cmb_Filter1_Crit)
        Me.Panel3.Controls.Add(Me.Cmb_Filter1)
        Me.Panel3.Controls.Add(Me.Cmb_Base)
        Me.Panel3.Location = New System.Drawing.Point(442, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(293, 351)
        Me.Panel3.TabIndex = 0
        Me.Txt_Filter3_Search.Location = New System.Drawing.Point(3, 286)
        Me.Txt_Filter3_Search.Name = "Txt_Filter3_Search"
        Me.Txt_Filter3_Search.Size = New System.Drawing.Size(139, 20)
        Me.Txt_Filter3_Search.TabIndex = 23
        Me.Txt_Filter2_Search.Location = New System.Drawing.Point(3, 199)
        Me.Txt_Filter2_Search.Name = "Txt_Filter2_Search"
        Me.Txt_Filter2_Search.Size = New System.Drawing.Size(139, 20)
        Me.Txt_Filter2_Search.TabIndex = 15
        Me.Txt_Filter1_Search.Location = New System.Drawing.Point(3, 112)
        Me.Txt_Filter1_Search.Name = "Txt_Filter1_Search"
        Me.Txt_Filter1_Search.Size = New System.Drawing.Size(139, 20)
        Me.Txt_Filter1_Search.TabIndex = 7
        Me.Btn_Preview.Location = New System.Drawing.Point(151, 314)
        Me.Btn_Preview.Name = "Btn_Preview"
        Me.Btn_Preview.Size = New System.Drawing.Size(139, 27)
        Me.Btn_Preview.TabIndex = 27
        Me.Btn_Preview.Text = "Preview"
        Me.Btn_Preview.UseVisualStyleBackColor = True
        Me.Btn_Generate.Location = New System.Drawing.Point(3, 314)
        Me.Btn_Generate.Name = "Btn_Generate"
        Me.Btn_Generate.Size = New System.Drawing.Size(139, 27)
        Me.Btn_Generate.TabIndex = 26
        Me.Btn_Generate.Text = "Generate"
        Me.Btn_Generate.UseVisualStyleBackColor = True
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(148, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Value 3"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Filter 3"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Report Base"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(148, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Value 2"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(148, 267)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Condition 3"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 267)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Search Text 3"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 181)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Search Text 2"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(148, 181)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Condition 2"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(148, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Condition 1"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Search Text 1"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Filter 2"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(148, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Value 1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Filter 1"
        Me.Cmb_Filter3_Crit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter3_Crit.FormattingEnabled = True
        Me.Cmb_Filter3_Crit.Location = New System.Drawing.Point(151, 240)
        Me.Cmb_Filter3_Crit.Name = "Cmb_Filter3_Crit"
        Me.Cmb_Filter3_Crit.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter3_Crit.Sorted = True
        Me.Cmb_Filter3_Crit.TabIndex = 21
        Me.Cmb_Filter3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter3.FormattingEnabled = True
        Me.Cmb_Filter3.Location = New System.Drawing.Point(3, 242)
        Me.Cmb_Filter3.Name = "Cmb_Filter3"
        Me.Cmb_Filter3.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter3.TabIndex = 19
        Me.Cmb_Filter2_Crit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter2_Crit.FormattingEnabled = True
        Me.Cmb_Filter2_Crit.Location = New System.Drawing.Point(151, 154)
        Me.Cmb_Filter2_Crit.Name = "Cmb_Filter2_Crit"
        Me.Cmb_Filter2_Crit.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter2_Crit.Sorted = True
        Me.Cmb_Filter2_Crit.TabIndex = 13
        Me.Cmb_Filter2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter2.FormattingEnabled = True
        Me.Cmb_Filter2.Location = New System.Drawing.Point(3, 155)
        Me.Cmb_Filter2.Name = "Cmb_Filter2"
        Me.Cmb_Filter2.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter2.TabIndex = 11
        Me.Cmb_Filter3_Op.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter3_Op.FormattingEnabled = True
        Me.Cmb_Filter3_Op.Location = New System.Drawing.Point(151, 283)
        Me.Cmb_Filter3_Op.Name = "Cmb_Filter3_Op"
        Me.Cmb_Filter3_Op.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter3_Op.TabIndex = 25
        Me.Cmb_Filter2_Op.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter2_Op.FormattingEnabled = True
        Me.Cmb_Filter2_Op.Location = New System.Drawing.Point(151, 197)
        Me.Cmb_Filter2_Op.Name = "Cmb_Filter2_Op"
        Me.Cmb_Filter2_Op.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter2_Op.TabIndex = 17
        Me.Cmb_Filter1_Op.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter1_Op.FormattingEnabled = True
        Me.Cmb_Filter1_Op.Location = New System.Drawing.Point(151, 111)
        Me.Cmb_Filter1_Op.Name = "Cmb_Filter1_Op"
        Me.Cmb_Filter1_Op.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter1_Op.TabIndex = 9
        Me.Cmb_Filter1_Crit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter1_Crit.FormattingEnabled = True
        Me.Cmb_Filter1_Crit.Location = New System.Drawing.Point(151, 68)
        Me.Cmb_Filter1_Crit.Name = "Cmb_Filter1_Crit"
        Me.Cmb_Filter1_Crit.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter1_Crit.Sorted = True
        Me.Cmb_Filter1_Crit.TabIndex = 5
        Me.Cmb_Filter1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filter1.FormattingEnabled = True
        Me.Cmb_Filter1.Location = New System.Drawing.Point(3, 68)
        Me.Cmb_Filter1.Name = "Cmb_Filter1"
        Me.Cmb_Filter1.Size = New System.Drawing.Size(139, 21)
        Me.Cmb_Filter1.TabIndex = 3
        Me.Cmb_Base.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Base.FormattingEnabled = True
        Me.Cmb_Base.Location = New System.Drawing.Point(3, 28)
        Me.Cmb_Base.Name = "Cmb_Base"
        Me.Cmb_Base.Size = New System.Drawing.Size(157, 21)
        Me.Cmb_Base.TabIndex = 1
        Me.CB_GP.AutoSize = True
        Me.CB_GP.Enabled = False
        Me.CB_GP.Location = New System.Drawing.Point(167, 28)
        Me.CB_GP.Name = "CB_GP"
        Me.CB_GP.Size = New System.Drawing.Size(82, 17)
        Me.CB_GP.TabIndex = 28
        Me.CB_GP.Text = "Calculate GPA"
        Me.CB_GP.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(738, 356)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Misc_Reports"
        Me.ShowInTaskbar = False
        Me.Text = "Miscellaneous Reports"
        Me.Panel2.ResumeLayout(False)
        CType(Me.DG_Misc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Filter1 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Base As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Filter3 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Filter2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn_Generate As System.Windows.Forms.Button
    Friend WithEvents Cmb_Filter3_Crit As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Filter2_Crit As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Filter1_Crit As System.Windows.Forms.ComboBox
    Friend WithEvents DG_Misc As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Preview As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Filter3_Search As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Filter2_Search As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Filter1_Search As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Filter3_Op As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Filter2_Op As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Filter1_Op As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CB_GP As System.Windows.Forms.CheckBox
End Class
