<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Archive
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
        Me.Btn_Go = New System.Windows.Forms.Button
        Me.Cmb_Location = New System.Windows.Forms.Button
        Me.Txt_Location = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.Btn_Close = New System.Windows.Forms.Button
        Me.DT_From = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Btn_Go
        '
        Me.Btn_Go.Enabled = False
        Me.Btn_Go.Location = New System.Drawing.Point(251, 34)
        Me.Btn_Go.Name = "Btn_Go"
        Me.Btn_Go.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Go.TabIndex = 3
        Me.Btn_Go.Text = "Archive"
        Me.Btn_Go.UseVisualStyleBackColor = True
        '
        'Cmb_Location
        '
        Me.Cmb_Location.Location = New System.Drawing.Point(251, 59)
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.Size = New System.Drawing.Size(75, 23)
        Me.Cmb_Location.TabIndex = 2
        Me.Cmb_Location.Text = "Browse"
        Me.Cmb_Location.UseVisualStyleBackColor = True
        '
        'Txt_Location
        '
        Me.Txt_Location.Enabled = False
        Me.Txt_Location.Location = New System.Drawing.Point(13, 87)
        Me.Txt_Location.Name = "Txt_Location"
        Me.Txt_Location.Size = New System.Drawing.Size(206, 20)
        Me.Txt_Location.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Archive File:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Save Path:"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(251, 84)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Close.TabIndex = 2
        Me.Btn_Close.Text = "Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'DT_From
        '
        Me.DT_From.Location = New System.Drawing.Point(12, 37)
        Me.DT_From.Name = "DT_From"
        Me.DT_From.Size = New System.Drawing.Size(206, 20)
        Me.DT_From.TabIndex = 5
        '
        'Archive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(338, 122)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Cmb_Location)
        Me.Controls.Add(Me.Btn_Go)
        Me.Controls.Add(Me.DT_From)
        Me.Controls.Add(Me.Txt_Location)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Archive"
        Me.ShowInTaskbar = False
        Me.Text = "Archive"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Go As System.Windows.Forms.Button
    Friend WithEvents Cmb_Location As System.Windows.Forms.Button
    Friend WithEvents Txt_Location As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents DT_From As System.Windows.Forms.TextBox
End Class
