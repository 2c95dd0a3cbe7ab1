Partial Public Class Main
   Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' The Windows Forms designer rewrites this region, so hand edits here may be lost; rename or
  ''' remove controls through the designer so both the declaration and its setup code change
  ''' together.
  ''' </summary>
  Friend WithEvents EditRedoMenuItem As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' Other partial files of Main bind handlers to these fields by name in Handles clauses, such as
  ''' SynchronizeRecordNumbersMenuItem.Click, so renaming a field without changing those clauses
  ''' stops the project compiling.
  ''' </summary>
  Friend WithEvents EditTextInsertMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' Friend access lets any code in the same assembly reach these items, for example to enable or
  ''' disable them, and not only code inside Main.
  ''' </summary>
  Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FifthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents BackupDatabaseMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents RestoreDatabaseMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents PrintSeparator As System.Windows.Forms.ToolStripSeparator
  ''' <summary>
  ''' Assigning a new dialog to a WithEvents field moves its Handles-bound handlers from the old
  ''' instance to the new one.
  ''' </summary>
  Friend WithEvents FileOpenDialog As System.Windows.Forms.OpenFileDialog
  Friend WithEvents HelpExtraSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ExportDataMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents EditDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwelfthMenuItem As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' SynchronizeRecordNumbers runs on this item's Click and, at its end, sets this item and
  ''' CloseAndEndSessionMenuItem to opposite Enabled states, so after a run exactly one of the two
  ''' is enabled.
  ''' </summary>
  Friend WithEvents SynchronizeRecordNumbersMenuItem As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' SynchronizeRecordNumbers enables this item only when the DEFTestID in row 7 of ViableStep
  ''' equals the Label that CheckSchedule returns for the highest StepID among the Comment rows.
  ''' Otherwise the item is disabled and SynchronizeRecordNumbersMenuItem is enabled again.
  ''' </summary>
  Friend WithEvents CloseAndEndSessionMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents FifteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SixteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ViewArchivedLogMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents OpenLogFileMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CascadeMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TileHorizontalMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TileVerticalMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CloseAllMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ArrangeIconsMenuItem As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' Help text is stored on this provider for each control, not on the controls themselves.
  ''' </summary>
  Friend WithEvents ContextHelpProvider As System.Windows.Forms.HelpProvider
  Friend WithEvents MinimizeAllMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ArrangeAllMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SandMarkingMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents CostingMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents LoadArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ReceiveSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ReceiveMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents RegistrationMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtySecondMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtyThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtyFifthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtySixthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtySeventhMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtyEighthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtyNinthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FortiethMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FortyFirstMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SecurityMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FortyThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FortyFourthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TopFileMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents EditUndoMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents EditPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ViewLogMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents DesizingMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ProductionMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FortySecondMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents HelpTopMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents HelpExtraMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToggleToolbarMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents UsersMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
