<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Term_Manager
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
        Me.Txt_Semester = New System.Windows.Forms.TextBox
        Me.Txt_Heirachy = New System.Windows.Forms.TextBox
        Me.Lbl_Semester = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Btn_Add = New System.Windows.Forms.Button
        Me.Btn_Close = New System.Windows.Forms.Button
        Me.Btn_Delete = New System.Windows.Forms.Button
        Me.Btn_Edit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Txt_Semester
        '
        Me.Txt_Semester.Enabled = False
        Me.Txt_Semester.Location = New System.Drawing.Point(120, 53)
        Me.Txt_Semester.Name = "Txt_Semester"
        Me.Txt_Semester.Size = New System.Drawing.Size(214, 20)
        Me.Txt_Semester.TabIndex = 1
        '
        'Txt_Heirachy
        '
        Me.Txt_Heirachy.Enabled = False
        Me.Txt_Heirachy.Location = New System.Drawing.Point(120, 79)
        Me.Txt_Heirachy.Name = "Txt_Heirachy"
        Me.Txt_Heirachy.Size = New System.Drawing.Size(214, 20)
        Me.Txt_Heirachy.TabIndex = 3
        '
        'Lbl_Semester
        '
        Me.Lbl_Semester.AutoSize = True
        Me.Lbl_Semester.Location = New System.Drawing.Point(13, 60)
        Me.Lbl_Semester.Name = "Lbl_Semester"
        Me.Lbl_Semester.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_Semester.TabIndex = 0
        Me.Lbl_Semester.Text = "Semester"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Heirachy"
        '
        'Btn_Add
        '
        Me.Btn_Add.Location = New System.Drawing.Point(16, 136)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Add.TabIndex = 6
        Me.Btn_Add.Text = "&Add"
        Me.Btn_Add.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(259, 136)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Close.TabIndex = 5
        Me.Btn_Close.Text = "C&lose"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Location = New System.Drawing.Point(97, 136)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Delete.TabIndex = 7
        Me.Btn_Delete.Text = "&Delete"
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Location = New System.Drawing.Point(178, 136)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Edit.TabIndex = 4
        Me.Btn_Edit.Text = "&Edit"
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'Term_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 173)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Edit)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Add)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lbl_Semester)
        Me.Controls.Add(Me.Txt_Heirachy)
        Me.Controls.Add(Me.Txt_Semester)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Term_Manager"
        Me.ShowInTaskbar = False
        Me.Text = "Semester Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txt_Semester As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Heirachy As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Semester As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
End Class
