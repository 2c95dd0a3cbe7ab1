Partial Public Class Main
   Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' The Windows Forms designer rewrites this region, so hand edits here may be lost; rename or
  ''' remove controls through the designer so both the declaration and its setup code change
  ''' together.
  ''' </summary>
  Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FourthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FifthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SixthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SeventhMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
  ''' <summary>
  ''' Assigning a new dialog to a WithEvents field moves its Handles-bound handlers from the old
  ''' instance to the new one.
  ''' </summary>
  Friend WithEvents FileOpenDialog As System.Windows.Forms.OpenFileDialog
  Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ExportDataMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents EleventhMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwelfthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FourteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents FifteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SixteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ViewArchivedLogMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents EighteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents NineteenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentiethMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentyFirstMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentySecondMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentyThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' Help text is stored on this provider for each control, not on the controls themselves.
  ''' </summary>
  Friend WithEvents ContextHelpProvider As System.Windows.Forms.HelpProvider
  Friend WithEvents TwentyFourthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentyFifthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentySixthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentySeventhMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents LoadArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents TwentyNinthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtyFirstMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtySecondMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtyThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtyFourthMenuItem As System.Windows.Forms.ToolStripMenuItem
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
  Friend WithEvents EighthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents NinthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SeventeenthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TwentyEighthMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ThirtiethMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FortySecondMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents HelpTopMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents HelpExtraMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToggleMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents UsersMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
