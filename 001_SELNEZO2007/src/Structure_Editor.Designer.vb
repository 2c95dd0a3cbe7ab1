<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Structure_Editor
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
        Me.Txt_name = New System.Windows.Forms.TextBox()
        Me.Txt_Heirachy = New System.Windows.Forms.TextBox()
        Me.Lbl_Name = New System.Windows.Forms.Label()
        Me.Lbl_Heirachy = New System.Windows.Forms.Label()
        Me.Btn_Add = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Txt_ID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Txt_name
        '
        Me.Txt_name.Enabled = False
        Me.Txt_name.Location = New System.Drawing.Point(110, 59)
        Me.Txt_name.Name = "Txt_name"
        Me.Txt_name.Size = New System.Drawing.Size(171, 20)
        Me.Txt_name.TabIndex = 3
        '
        'Txt_Heirachy
        '
        Me.Txt_Heirachy.Enabled = False
        Me.Txt_Heirachy.Location = New System.Drawing.Point(110, 85)
        Me.Txt_Heirachy.Name = "Txt_Heirachy"
        Me.Txt_Heirachy.Size = New System.Drawing.Size(171, 20)
        Me.Txt_Heirachy.TabIndex = 5
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.Location = New System.Drawing.Point(11, 66)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Name.TabIndex = 2
        Me.Lbl_Name.Text = ""
        '
        'Lbl_Heirachy
        '
        Me.Lbl_Heirachy.AutoSize = True
        Me.Lbl_Heirachy.Location = New System.Drawing.Point(11, 92)
        Me.Lbl_Heirachy.Name = "Lbl_Heirachy"
        Me.Lbl_Heirachy.Size = New System.Drawing.Size(94, 13)
        Me.Lbl_Heirachy.TabIndex = 4
        Me.Lbl_Heirachy.Text = ""
        '
        'Btn_Add
        '
        Me.Btn_Add.Location = New System.Drawing.Point(14, 130)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(125, 23)
        Me.Btn_Add.TabIndex = 7
        Me.Btn_Add.Text = ""
        Me.Btn_Add.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Location = New System.Drawing.Point(161, 130)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(120, 23)
        Me.Btn_Delete.TabIndex = 8
        Me.Btn_Delete.Text = ""
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Enabled = False
        Me.Btn_Save.Location = New System.Drawing.Point(14, 159)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(125, 23)
        Me.Btn_Save.TabIndex = 6
        Me.Btn_Save.Text = ""
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Location = New System.Drawing.Point(161, 159)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(120, 23)
        Me.Btn_Edit.TabIndex = 9
        Me.Btn_Edit.Text = ""
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'Txt_ID
        '
        Me.Txt_ID.Enabled = False
        Me.Txt_ID.Location = New System.Drawing.Point(110, 33)
        Me.Txt_ID.Name = "Txt_ID"
        Me.Txt_ID.Size = New System.Drawing.Size(171, 20)
        Me.Txt_ID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ""
        '
        'Structure_Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 194)
        Me.Controls.Add(Me.Btn_Edit)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Add)
        Me.Controls.Add(Me.Lbl_Heirachy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_Name)
        Me.Controls.Add(Me.Txt_Heirachy)
        Me.Controls.Add(Me.Txt_ID)
        Me.Controls.Add(Me.Txt_name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Structure_Editor"
        Me.ShowInTaskbar = False
        Me.Text = ""
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Txt_name As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Heirachy As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Lbl_Heirachy As System.Windows.Forms.Label
    Friend WithEvents Btn_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Txt_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
