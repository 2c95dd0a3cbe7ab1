Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenHelpFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SecondaryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TertiaryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuaternaryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertDateAndTimeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertLineBreakMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertSignatureMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpContentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitProgramButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTipHelper As System.Windows.Forms.ToolTip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents OpenHelpFileButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CreateDatabaseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend Shadows WithEvents OpenDatabaseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToBackgroundMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateDatabaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDatabaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SandMarkingSeparator As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MakeInactiveSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StyleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToggleStatusBarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentManagerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents EditCutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSaveAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MakeInactiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageItemStatusMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
