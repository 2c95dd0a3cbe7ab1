<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export_Manager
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
        Me.ItemsGroupBox = New System.Windows.Forms.GroupBox
        Me.ExportItemsListBox = New System.Windows.Forms.ListBox
        Me.ExportButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.BtnAll = New System.Windows.Forms.Button
        Me.ExportTypeComboBox = New System.Windows.Forms.ComboBox
        Me.ExportTypeLabel = New System.Windows.Forms.Label
        Me.FilterComboBox = New System.Windows.Forms.ComboBox
        Me.FilterLabel = New System.Windows.Forms.Label
        Me.DestinationComboBox = New System.Windows.Forms.ComboBox
        Me.DestinationLabel = New System.Windows.Forms.Label
        Me.ItemsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ItemsGroupBox
        '
        Me.ItemsGroupBox.Controls.Add(Me.ExportItemsListBox)
        Me.ItemsGroupBox.Location = New System.Drawing.Point(12, 90)
        Me.ItemsGroupBox.Name = "GroupBox1"
        Me.ItemsGroupBox.Size = New System.Drawing.Size(518, 192)
        Me.ItemsGroupBox.TabIndex = 4
        Me.ItemsGroupBox.TabStop = False
        '
        'ExportItemsListBox
        '
        Me.ExportItemsListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExportItemsListBox.Enabled = False
        Me.ExportItemsListBox.FormattingEnabled = True
        Me.ExportItemsListBox.Location = New System.Drawing.Point(3, 16)
        Me.ExportItemsListBox.Name = "LstExportItems"
        Me.ExportItemsListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ExportItemsListBox.Size = New System.Drawing.Size(512, 173)
        Me.ExportItemsListBox.Sorted = True
        Me.ExportItemsListBox.TabIndex = 0
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(12, 282)
        Me.ExportButton.Name = "BtnExport"
        Me.ExportButton.Size = New System.Drawing.Size(139, 31)
        Me.ExportButton.TabIndex = 6
        Me.ExportButton.Text = "Export Data..."
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(390, 282)
        Me.CloseButton.Name = "BtnClose"
        Me.CloseButton.Size = New System.Drawing.Size(139, 31)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'BtnAll
        '
        Me.BtnAll.Location = New System.Drawing.Point(201, 282)
        Me.BtnAll.Name = "BtnAll"
        Me.BtnAll.Size = New System.Drawing.Size(139, 31)
        Me.BtnAll.TabIndex = 5
        Me.BtnAll.Text = "Select All"
        Me.BtnAll.UseVisualStyleBackColor = True
        '
        'ExportTypeComboBox
        '
        Me.ExportTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExportTypeComboBox.FormattingEnabled = True
        Me.ExportTypeComboBox.Location = New System.Drawing.Point(119, 39)
        Me.ExportTypeComboBox.Name = "CmbExportType"
        Me.ExportTypeComboBox.Size = New System.Drawing.Size(162, 21)
        Me.ExportTypeComboBox.TabIndex = 1
        '
        'ExportTypeLabel
        '
        Me.ExportTypeLabel.AutoSize = True
        Me.ExportTypeLabel.Location = New System.Drawing.Point(12, 47)
        Me.ExportTypeLabel.Name = "Label1"
        Me.ExportTypeLabel.Size = New System.Drawing.Size(97, 13)
        Me.ExportTypeLabel.TabIndex = 0
        Me.ExportTypeLabel.Text = "Element to Export"
        '
        'FilterComboBox
        '
        Me.FilterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterComboBox.Enabled = False
        Me.FilterComboBox.FormattingEnabled = True
        Me.FilterComboBox.Location = New System.Drawing.Point(362, 39)
        Me.FilterComboBox.Name = "CmbFilter"
        Me.FilterComboBox.Size = New System.Drawing.Size(162, 21)
        Me.FilterComboBox.TabIndex = 3
        '
        'FilterLabel
        '
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.Location = New System.Drawing.Point(291, 47)
        Me.FilterLabel.Name = "Label2"
        Me.FilterLabel.Size = New System.Drawing.Size(65, 13)
        Me.FilterLabel.TabIndex = 2
        Me.FilterLabel.Text = "From Project"
        '
        'DestinationComboBox
        '
        Me.DestinationComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DestinationComboBox.Enabled = False
        Me.DestinationComboBox.FormattingEnabled = True
        Me.DestinationComboBox.Location = New System.Drawing.Point(362, 66)
        Me.DestinationComboBox.Name = "Cmb_Destination"
        Me.DestinationComboBox.Size = New System.Drawing.Size(162, 21)
        Me.DestinationComboBox.TabIndex = 3
        '
        'DestinationLabel
        '
        Me.DestinationLabel.AutoSize = True
        Me.DestinationLabel.Location = New System.Drawing.Point(247, 74)
        Me.DestinationLabel.Name = "Label3"
        Me.DestinationLabel.Size = New System.Drawing.Size(109, 13)
        Me.DestinationLabel.TabIndex = 2
        Me.DestinationLabel.Text = "Move Selected Items"
        '
        'Export_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 325)
        Me.Controls.Add(Me.DestinationLabel)
        Me.Controls.Add(Me.FilterLabel)
        Me.Controls.Add(Me.ExportTypeLabel)
        Me.Controls.Add(Me.DestinationComboBox)
        Me.Controls.Add(Me.FilterComboBox)
        Me.Controls.Add(Me.ExportTypeComboBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.BtnAll)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.ItemsGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Export_Manager"
        Me.ShowInTaskbar = False
        Me.Text = "Export Data"
        Me.ItemsGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ItemsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents BtnAll As System.Windows.Forms.Button
    Friend WithEvents ExportTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ExportTypeLabel As System.Windows.Forms.Label
    Friend WithEvents ExportItemsListBox As System.Windows.Forms.ListBox
    Friend WithEvents FilterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Friend WithEvents DestinationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DestinationLabel As System.Windows.Forms.Label
End Class
