<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Activate_Items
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Lbl_Select = New System.Windows.Forms.Label()
        Me.Cmb_Table = New System.Windows.Forms.ComboBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Enable = New System.Windows.Forms.Button()
        Me.Cmb_Students = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lbl_Select)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Cmb_Students)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Cmb_Table)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Btn_Close)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Btn_Enable)
        Me.SplitContainer1.Size = New System.Drawing.Size(641, 306)
        Me.SplitContainer1.SplitterDistance = 260
        Me.SplitContainer1.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(641, 260)
        Me.DataGridView1.TabIndex = 0
        '
        'Lbl_Select
        '
        Me.Lbl_Select.AutoSize = True
        Me.Lbl_Select.Location = New System.Drawing.Point(361, -2)
        Me.Lbl_Select.Name = "Lbl_Select"
        Me.Lbl_Select.Size = New System.Drawing.Size(67, 13)
        Me.Lbl_Select.TabIndex = 0
        Me.Lbl_Select.Text = "Select Table"
        '
        'Cmb_Table
        '
        Me.Cmb_Table.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Table.FormattingEnabled = True
        Me.Cmb_Table.Location = New System.Drawing.Point(358, 14)
        Me.Cmb_Table.Name = "Cmb_Table"
        Me.Cmb_Table.Size = New System.Drawing.Size(121, 21)
        Me.Cmb_Table.Sorted = True
        Me.Cmb_Table.TabIndex = 1
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(179, 14)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(173, 25)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Enable
        '
        Me.Btn_Enable.Location = New System.Drawing.Point(0, 14)
        Me.Btn_Enable.Name = "Btn_Enable"
        Me.Btn_Enable.Size = New System.Drawing.Size(173, 25)
        Me.Btn_Enable.TabIndex = 2
        Me.Btn_Enable.Text = "ACTIVATE"
        Me.Btn_Enable.UseVisualStyleBackColor = True
        '
        'Cmb_Students
        '
        Me.Cmb_Students.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Students.Enabled = False
        Me.Cmb_Students.FormattingEnabled = True
        Me.Cmb_Students.Location = New System.Drawing.Point(497, 14)
        Me.Cmb_Students.Name = "Cmb_Students"
        Me.Cmb_Students.Size = New System.Drawing.Size(121, 21)
        Me.Cmb_Students.Sorted = True
        Me.Cmb_Students.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(494, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Student"
        '
        'Activate_Items
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(641, 306)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Activate_Items"
        Me.ShowInTaskbar = False
        Me.Text = "Activation"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Enable As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Select As System.Windows.Forms.Label
    Friend WithEvents Cmb_Table As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Students As System.Windows.Forms.ComboBox
End Class
