<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Student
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_Student_ID = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CMB_Term = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CMB_Department = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Student ID:"
        '
        'txt_Student_ID
        '
        Me.txt_Student_ID.Location = New System.Drawing.Point(120, 12)
        Me.txt_Student_ID.Name = "txt_Student_ID"
        Me.txt_Student_ID.Size = New System.Drawing.Size(130, 20)
        Me.txt_Student_ID.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Term:"
        '
        'CMB_Term
        '
        Me.CMB_Term.Location = New System.Drawing.Point(120, 38)
        Me.CMB_Term.Name = "CMB_Term"
        Me.CMB_Term.Size = New System.Drawing.Size(130, 21)
        Me.CMB_Term.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Department:"
        '
        'CMB_Department
        '
        Me.CMB_Department.Location = New System.Drawing.Point(120, 64)
        Me.CMB_Department.Name = "CMB_Department"
        Me.CMB_Department.Size = New System.Drawing.Size(130, 21)
        Me.CMB_Department.TabIndex = 5
        '
        'Student
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(262, 90)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Student_ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CMB_Term)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CMB_Department)
        Me.Name = "Student"
        Me.Text = "Student"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Student_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMB_Term As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CMB_Department As System.Windows.Forms.ComboBox
End Class
