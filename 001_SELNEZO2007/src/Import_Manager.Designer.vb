<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Import_Manager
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
        Me.ImportGrid = New System.Windows.Forms.DataGridView
        Me.ImportButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.OpenButton = New System.Windows.Forms.Button
        Me.ButtonPanel = New System.Windows.Forms.Panel
        Me.WarningsLink = New System.Windows.Forms.LinkLabel
        Me.ImportTypeCombo = New System.Windows.Forms.ComboBox
        Me.ImportTypeLabel = New System.Windows.Forms.Label
        Me.CheckButton = New System.Windows.Forms.Button
        Me.GridPanel = New System.Windows.Forms.Panel
        Me.DataCombo = New System.Windows.Forms.ComboBox
        Me.DataLabel = New System.Windows.Forms.Label
        Me.OverwriteCheck = New System.Windows.Forms.CheckBox
        Me.FilterCombo = New System.Windows.Forms.ComboBox
        Me.FilterLabel = New System.Windows.Forms.Label
        Me.ViewButton = New System.Windows.Forms.Button
        CType(Me.ImportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonPanel.SuspendLayout()
        Me.GridPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImportGrid
        '
        Me.ImportGrid.AllowUserToAddRows = False
        Me.ImportGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ImportGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ImportGrid.Location = New System.Drawing.Point(3, -1)
        Me.ImportGrid.Name = "DG_Import"
        Me.ImportGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ImportGrid.Size = New System.Drawing.Size(487, 266)
        Me.ImportGrid.TabIndex = 0
        '
        'ImportButton
        '
        Me.ImportButton.Enabled = False
        Me.ImportButton.Location = New System.Drawing.Point(3, 35)
        Me.ImportButton.Name = "Btn_Import"
        Me.ImportButton.Size = New System.Drawing.Size(88, 26)
        Me.ImportButton.TabIndex = 3
        Me.ImportButton.Text = "Import"
        Me.ImportButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(3, 67)
        Me.CloseButton.Name = "Btn_Close"
        Me.CloseButton.Size = New System.Drawing.Size(88, 26)
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'OpenButton
        '
        Me.OpenButton.Location = New System.Drawing.Point(3, 3)
        Me.OpenButton.Name = "Btn_Open"
        Me.OpenButton.Size = New System.Drawing.Size(88, 26)
        Me.OpenButton.TabIndex = 0
        Me.OpenButton.Text = "Open"
        Me.OpenButton.UseVisualStyleBackColor = True
        '
        'ButtonPanel
        '
        Me.ButtonPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ButtonPanel.Controls.Add(Me.ViewButton)
        Me.ButtonPanel.Controls.Add(Me.WarningsLink)
        Me.ButtonPanel.Controls.Add(Me.ImportTypeCombo)
        Me.ButtonPanel.Controls.Add(Me.ImportTypeLabel)
        Me.ButtonPanel.Controls.Add(Me.CloseButton)
        Me.ButtonPanel.Controls.Add(Me.OpenButton)
        Me.ButtonPanel.Controls.Add(Me.CheckButton)
        Me.ButtonPanel.Controls.Add(Me.ImportButton)
        Me.ButtonPanel.Location = New System.Drawing.Point(511, 57)
        Me.ButtonPanel.Name = "Panel1"
        Me.ButtonPanel.Size = New System.Drawing.Size(99, 270)
        Me.ButtonPanel.TabIndex = 6
        '
        'WarningsLink
        '
        Me.WarningsLink.AutoSize = True
        Me.WarningsLink.Location = New System.Drawing.Point(6, 150)
        Me.WarningsLink.Name = "LnK_Warnings"
        Me.WarningsLink.Size = New System.Drawing.Size(78, 13)
        Me.WarningsLink.TabIndex = 5
        Me.WarningsLink.TabStop = True
        Me.WarningsLink.Text = "See Warnings"
        Me.WarningsLink.Visible = False
        '
        'ImportTypeCombo
        '
        Me.ImportTypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ImportTypeCombo.FormattingEnabled = True
        Me.ImportTypeCombo.Location = New System.Drawing.Point(6, 122)
        Me.ImportTypeCombo.Name = "Cmb_Filter"
        Me.ImportTypeCombo.Size = New System.Drawing.Size(84, 21)
        Me.ImportTypeCombo.TabIndex = 2
        '
        'ImportTypeLabel
        '
        Me.ImportTypeLabel.AutoSize = True
        Me.ImportTypeLabel.Location = New System.Drawing.Point(14, 106)
        Me.ImportTypeLabel.Name = "Label1"
        Me.ImportTypeLabel.Size = New System.Drawing.Size(63, 13)
        Me.ImportTypeLabel.TabIndex = 1
        Me.ImportTypeLabel.Text = "Filter Table:"
        '
        'CheckButton
        '
        Me.CheckButton.Location = New System.Drawing.Point(6, 178)
        Me.CheckButton.Name = "Btn_Check"
        Me.CheckButton.Size = New System.Drawing.Size(84, 39)
        Me.CheckButton.TabIndex = 3
        Me.CheckButton.Text = "Check For Errors"
        Me.CheckButton.UseVisualStyleBackColor = True
        '
        'GridPanel
        '
        Me.GridPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GridPanel.Controls.Add(Me.ImportGrid)
        Me.GridPanel.Location = New System.Drawing.Point(12, 57)
        Me.GridPanel.Name = "Panel2"
        Me.GridPanel.Size = New System.Drawing.Size(493, 270)
        Me.GridPanel.TabIndex = 5
        '
        'DataCombo
        '
        Me.DataCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataCombo.FormattingEnabled = True
        Me.DataCombo.Location = New System.Drawing.Point(107, 28)
        Me.DataCombo.Name = "Cmb_Data"
        Me.DataCombo.Size = New System.Drawing.Size(141, 21)
        Me.DataCombo.TabIndex = 1
        '
        'DataLabel
        '
        Me.DataLabel.AutoSize = True
        Me.DataLabel.Location = New System.Drawing.Point(13, 31)
        Me.DataLabel.Name = "Label2"
        Me.DataLabel.Size = New System.Drawing.Size(90, 13)
        Me.DataLabel.TabIndex = 0
        Me.DataLabel.Text = "Select Data Type:"
        '
        'OverwriteCheck
        '
        Me.OverwriteCheck.AutoSize = True
        Me.OverwriteCheck.Location = New System.Drawing.Point(469, 32)
        Me.OverwriteCheck.Name = "CB_Overwrite"
        Me.OverwriteCheck.Size = New System.Drawing.Size(134, 17)
        Me.OverwriteCheck.TabIndex = 4
        Me.OverwriteCheck.Text = "Do NOT Overwrite"
        Me.OverwriteCheck.UseVisualStyleBackColor = True
        '
        'FilterCombo
        '
        Me.FilterCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterCombo.Enabled = False
        Me.FilterCombo.FormattingEnabled = True
        Me.FilterCombo.Location = New System.Drawing.Point(322, 28)
        Me.FilterCombo.Name = "Cmb_Import_Type"
        Me.FilterCombo.Size = New System.Drawing.Size(141, 21)
        Me.FilterCombo.TabIndex = 3
        '
        'FilterLabel
        '
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.Location = New System.Drawing.Point(277, 33)
        Me.FilterLabel.Name = "Label3"
        Me.FilterLabel.Size = New System.Drawing.Size(29, 13)
        Me.FilterLabel.TabIndex = 2
        Me.FilterLabel.Text = "Type"
        '
        'ViewButton
        '
        Me.ViewButton.Enabled = False
        Me.ViewButton.Location = New System.Drawing.Point(6, 224)
        Me.ViewButton.Name = "Btn_View"
        Me.ViewButton.Size = New System.Drawing.Size(84, 23)
        Me.ViewButton.TabIndex = 6
        Me.ViewButton.Text = "View"
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'Import_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 339)
        Me.Controls.Add(Me.OverwriteCheck)
        Me.Controls.Add(Me.FilterLabel)
        Me.Controls.Add(Me.DataLabel)
        Me.Controls.Add(Me.FilterCombo)
        Me.Controls.Add(Me.DataCombo)
        Me.Controls.Add(Me.GridPanel)
        Me.Controls.Add(Me.ButtonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Import_Manager"
        Me.ShowInTaskbar = False
        Me.Text = "Import_Manager"
        CType(Me.ImportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonPanel.PerformLayout()
        Me.GridPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImportGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents OpenButton As System.Windows.Forms.Button
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents GridPanel As System.Windows.Forms.Panel
    Friend WithEvents DataCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DataLabel As System.Windows.Forms.Label
    Friend WithEvents OverwriteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FilterCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Friend WithEvents ImportTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ImportTypeLabel As System.Windows.Forms.Label
    Friend WithEvents WarningsLink As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckButton As System.Windows.Forms.Button
    Friend WithEvents ViewButton As System.Windows.Forms.Button
End Class
