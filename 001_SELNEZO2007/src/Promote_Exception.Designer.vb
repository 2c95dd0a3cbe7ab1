<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Promote_Exception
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
        Me.DG_Student = New System.Windows.Forms.DataGridView()
        Me.DG_Subjects = New System.Windows.Forms.DataGridView()
        Me.Btn_Select = New System.Windows.Forms.Button()
        Me.Btn_Force = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.DG_Student, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG_Subjects, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DG_Student
        '
        Me.DG_Student.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG_Student.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Student.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Student.Location = New System.Drawing.Point(0, 0)
        Me.DG_Student.Name = "DG_Student"
        Me.DG_Student.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Student.Size = New System.Drawing.Size(484, 143)
        Me.DG_Student.TabIndex = 0
        '
        'DG_Subjects
        '
        Me.DG_Subjects.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG_Subjects.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Subjects.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Subjects.Location = New System.Drawing.Point(0, 165)
        Me.DG_Subjects.Name = "DG_Subjects"
        Me.DG_Subjects.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Subjects.Size = New System.Drawing.Size(484, 129)
        Me.DG_Subjects.TabIndex = 2
        '
        'Btn_Select
        '
        Me.Btn_Select.Location = New System.Drawing.Point(14, 315)
        Me.Btn_Select.Name = "Btn_Select"
        Me.Btn_Select.Size = New System.Drawing.Size(125, 26)
        Me.Btn_Select.TabIndex = 0
        Me.Btn_Select.Text = "Select All"
        Me.Btn_Select.UseVisualStyleBackColor = True
        '
        'Btn_Force
        '
        Me.Btn_Force.Location = New System.Drawing.Point(191, 315)
        Me.Btn_Force.Name = "Btn_Force"
        Me.Btn_Force.Size = New System.Drawing.Size(125, 26)
        Me.Btn_Force.TabIndex = 1
        Me.Btn_Force.Text = "Force Promote"
        Me.Btn_Force.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(368, 315)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(125, 26)
        Me.Btn_Close.TabIndex = 2
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 146)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "-Subjects Taken"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.DG_Subjects)
        Me.Panel1.Controls.Add(Me.DG_Student)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 294)
        Me.Panel1.TabIndex = 3
        '
        'Promote_Exception
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 352)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Force)
        Me.Controls.Add(Me.Btn_Select)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Promote_Exception"
        Me.ShowInTaskbar = False
        Me.Text = "Pending Student Removals"
        CType(Me.DG_Student, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG_Subjects, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DG_Student As System.Windows.Forms.DataGridView
    Friend WithEvents DG_Subjects As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Select As System.Windows.Forms.Button
    Friend WithEvents Btn_Force As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
