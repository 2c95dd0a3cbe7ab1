<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Grades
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
        Me.NotationBox = New System.Windows.Forms.TextBox
        Me.WeightBox = New System.Windows.Forms.TextBox
        Me.UpperLimitBox = New System.Windows.Forms.TextBox
        Me.LowerLimitBox = New System.Windows.Forms.TextBox
        Me.NotationLabel = New System.Windows.Forms.Label
        Me.WeightLabel = New System.Windows.Forms.Label
        Me.UpperLimitLabel = New System.Windows.Forms.Label
        Me.LowerLimitLabel = New System.Windows.Forms.Label
        Me.AddButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.EditButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'NotationBox
        '
        Me.NotationBox.Enabled = False
        Me.NotationBox.Location = New System.Drawing.Point(115, 31)
        Me.NotationBox.Name = "Txt_Notation"
        Me.NotationBox.Size = New System.Drawing.Size(88, 20)
        Me.NotationBox.TabIndex = 1
        '
        'WeightBox
        '
        Me.WeightBox.Enabled = False
        Me.WeightBox.Location = New System.Drawing.Point(115, 57)
        Me.WeightBox.Name = "Txt_Weight"
        Me.WeightBox.Size = New System.Drawing.Size(88, 20)
        Me.WeightBox.TabIndex = 3
        '
        'UpperLimitBox
        '
        Me.UpperLimitBox.Enabled = False
        Me.UpperLimitBox.Location = New System.Drawing.Point(115, 83)
        Me.UpperLimitBox.Name = "Txt_ULimit"
        Me.UpperLimitBox.Size = New System.Drawing.Size(88, 20)
        Me.UpperLimitBox.TabIndex = 5
        '
        'LowerLimitBox
        '
        Me.LowerLimitBox.Enabled = False
        Me.LowerLimitBox.Location = New System.Drawing.Point(115, 109)
        Me.LowerLimitBox.Name = "Txt_LLimit"
        Me.LowerLimitBox.Size = New System.Drawing.Size(88, 20)
        Me.LowerLimitBox.TabIndex = 7
        '
        'NotationLabel
        '
        Me.NotationLabel.AutoSize = True
        Me.NotationLabel.Location = New System.Drawing.Point(31, 37)
        Me.NotationLabel.Name = "Label1"
        Me.NotationLabel.Size = New System.Drawing.Size(47, 13)
        Me.NotationLabel.TabIndex = 0
        Me.NotationLabel.Text = "Notation"
        '
        'WeightLabel
        '
        Me.WeightLabel.AutoSize = True
        Me.WeightLabel.Location = New System.Drawing.Point(31, 64)
        Me.WeightLabel.Name = "Label2"
        Me.WeightLabel.Size = New System.Drawing.Size(41, 13)
        Me.WeightLabel.TabIndex = 2
        Me.WeightLabel.Text = "Weight"
        '
        'UpperLimitLabel
        '
        Me.UpperLimitLabel.AutoSize = True
        Me.UpperLimitLabel.Location = New System.Drawing.Point(31, 90)
        Me.UpperLimitLabel.Name = "Label3"
        Me.UpperLimitLabel.Size = New System.Drawing.Size(60, 13)
        Me.UpperLimitLabel.TabIndex = 4
        Me.UpperLimitLabel.Text = "Upper Limit"
        '
        'LowerLimitLabel
        '
        Me.LowerLimitLabel.AutoSize = True
        Me.LowerLimitLabel.Location = New System.Drawing.Point(31, 116)
        Me.LowerLimitLabel.Name = "Label4"
        Me.LowerLimitLabel.Size = New System.Drawing.Size(60, 13)
        Me.LowerLimitLabel.TabIndex = 6
        Me.LowerLimitLabel.Text = "Lower Limit"
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(243, 27)
        Me.AddButton.Name = "Btn_Add"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 10
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(243, 54)
        Me.DeleteButton.Name = "Btn_Delete"
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.TabIndex = 11
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.Location = New System.Drawing.Point(243, 80)
        Me.EditButton.Name = "Btn_Edit"
        Me.EditButton.Size = New System.Drawing.Size(75, 23)
        Me.EditButton.TabIndex = 8
        Me.EditButton.Text = "Edit"
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(243, 106)
        Me.CloseButton.Name = "Edit_Close"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'Grades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 156)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.LowerLimitLabel)
        Me.Controls.Add(Me.UpperLimitLabel)
        Me.Controls.Add(Me.WeightLabel)
        Me.Controls.Add(Me.NotationLabel)
        Me.Controls.Add(Me.LowerLimitBox)
        Me.Controls.Add(Me.UpperLimitBox)
        Me.Controls.Add(Me.WeightBox)
        Me.Controls.Add(Me.NotationBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Grades"
        Me.ShowInTaskbar = False
        Me.Text = "Grade Descriptors"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotationBox As System.Windows.Forms.TextBox
    Friend WithEvents WeightBox As System.Windows.Forms.TextBox
    Friend WithEvents UpperLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents LowerLimitBox As System.Windows.Forms.TextBox
    Friend WithEvents NotationLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents UpperLimitLabel As System.Windows.Forms.Label
    Friend WithEvents LowerLimitLabel As System.Windows.Forms.Label
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
