<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Selective_Transcript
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
        Me.Btn_Generate = New System.Windows.Forms.Button
        Me.Btn_Close = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Lst_Student_ID = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'Btn_Generate
        '
        Me.Btn_Generate.Location = New System.Drawing.Point(12, 224)
        Me.Btn_Generate.Name = "Btn_Generate"
        Me.Btn_Generate.Size = New System.Drawing.Size(138, 31)
        Me.Btn_Generate.TabIndex = 0
        Me.Btn_Generate.Text = "Generate Transcript"
        Me.Btn_Generate.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(289, 221)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(138, 31)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Student ID:"
        '
        'Lst_Student_ID
        '
        Me.Lst_Student_ID.FormattingEnabled = True
        Me.Lst_Student_ID.Location = New System.Drawing.Point(12, 36)
        Me.Lst_Student_ID.Name = "Lst_Student_ID"
        Me.Lst_Student_ID.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Lst_Student_ID.Size = New System.Drawing.Size(414, 173)
        Me.Lst_Student_ID.TabIndex = 3
        '
        'Selective_Transcript
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 264)
        Me.Controls.Add(Me.Lst_Student_ID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Generate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Selective_Transcript"
        Me.ShowInTaskbar = False
        Me.Text = "Transcript Generation Window"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Generate As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lst_Student_ID As System.Windows.Forms.ListBox
End Class
