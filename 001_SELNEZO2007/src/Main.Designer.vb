Partial Class Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip
        Me.TopFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TwentySixthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentySeventhMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentyEighthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TwentyNinthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtiethMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SixthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeventhMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ThirtyFourthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PageSetupMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MakeInactiveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EighthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpTopicMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NinthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EleventhMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FifthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FourthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NineteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentyFifthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentyFourthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtySecondMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentiethMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentyFirstMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentyThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwentySecondMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpTopMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SixteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeventeenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EighteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwelfthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FourteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.FifteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtyThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.HelpExtraMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuaternaryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TertiaryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgramMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrimaryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtyFifthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtySixthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtyEighthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtyNinthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FortyThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FortyFourthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FortySecondMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GeneralSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateSubjectsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateTermsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateSchoolUnitsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateUnitTypeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateLevelsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateGradesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateStudentSubjectsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtySeventhMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FortiethMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.FortyFirstMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EndSessionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForceGraduationMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecordScoreMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsersMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateUserMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupRestoreMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgramSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SecondaryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtyFirstMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.PrintButton = New System.Windows.Forms.ToolStripButton
        Me.HelpButton = New System.Windows.Forms.ToolStripButton
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.EditButton = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.NewButton = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolTipHelper = New System.Windows.Forms.ToolTip(Me._components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.FileOpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.ContextHelpProvider = New System.Windows.Forms.HelpProvider
        Me.LicenseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenuStrip.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TopFileMenuItem, Me.FileMenuItem, Me.PasteMenuItem, Me.FourthMenuItem, Me.CloseMenuItem, Me.HelpTopMenuItem, Me.ExitMenuItem, Me.ProgramMenuItem})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.MdiWindowListItem = Me.ExitMenuItem
        Me.MainMenuStrip.Name = "MenuStrip1"
        Me.MainMenuStrip.Size = New System.Drawing.Size(632, 24)
        Me.MainMenuStrip.TabIndex = 5
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'TopFileMenuItem
        '
        Me.TopFileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenuItem, Me.HelpMenuItem, Me.HelpMenuSeparator, Me.TwentySixthMenuItem, Me.SixthMenuItem, Me.SeventhMenuItem, Me.FirstSeparator, Me.ViewMenuItem, Me.ToolsSeparator, Me.ThirtyFourthMenuItem, Me.ToolsMenuItem})
        Me.TopFileMenuItem.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.TopFileMenuItem.Name = "mnuFile"
        Me.TopFileMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.TopFileMenuItem.Text = "&File"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Image = CType(resources.GetObject("mnuFileNew.Image"), System.Drawing.Image)
        Me.SettingsMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SettingsMenuItem.Name = "mnuFileNew"
        Me.SettingsMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.SettingsMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SettingsMenuItem.Text = "&New"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.HelpMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpMenuItem.Name = "mnuFileOpen"
        Me.HelpMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.HelpMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.HelpMenuItem.Text = "&Open"
        '
        'HelpMenuSeparator
        '
        Me.HelpMenuSeparator.Name = "tssdspSandMarking"
        Me.HelpMenuSeparator.Size = New System.Drawing.Size(151, 6)
        '
        'TwentySixthMenuItem
        '
        Me.TwentySixthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TwentySeventhMenuItem, Me.TwentyEighthMenuItem, Me.FourthSeparator, Me.TwentyNinthMenuItem, Me.ThirtiethMenuItem})
        Me.TwentySixthMenuItem.Name = "mnuSandDesizing"
        Me.TwentySixthMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.TwentySixthMenuItem.Text = "Sand Marking"
        '
        'TwentySeventhMenuItem
        '
        Me.TwentySeventhMenuItem.Name = "mnuSandDesizing_Bottom"
        Me.TwentySeventhMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.TwentySeventhMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.TwentySeventhMenuItem.Text = "Costing"
        '
        'TwentyEighthMenuItem
        '
        Me.TwentyEighthMenuItem.Name = "mnuSandDesizing_Mound"
        Me.TwentyEighthMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.TwentyEighthMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.TwentyEighthMenuItem.Text = "Desizing (Function) "
        '
        'FourthSeparator
        '
        Me.FourthSeparator.Name = StringLookup.jo(707892821)
        Me.FourthSeparator.Size = New System.Drawing.Size(222, 6)
        '
        'TwentyNinthMenuItem
        '
        Me.TwentyNinthMenuItem.Name = "mnuSandPreparation_Receive"
        Me.TwentyNinthMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.TwentyNinthMenuItem.Text = "Receive"
        '
        'ThirtiethMenuItem
        '
        Me.ThirtiethMenuItem.Name = "mnuSandMarking_Production"
        Me.ThirtiethMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ThirtiethMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ThirtiethMenuItem.Text = "Production"
        '
        'SixthMenuItem
        '
        Me.SixthMenuItem.Name = "mnuSandMarking_Sampling"
        Me.SixthMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.SixthMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SixthMenuItem.Text = "Sampling"
        '
        'SeventhMenuItem
        '
        Me.SeventhMenuItem.Name = "mnuSandMarking_Issue"
        Me.SeventhMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.SeventhMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SeventhMenuItem.Text = "Issue"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "mnuFileSeparator1"
        Me.FirstSeparator.Size = New System.Drawing.Size(151, 6)
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Enabled = False
        Me.ViewMenuItem.Image = CType(resources.GetObject("tssHydrolicTensile.Image"), System.Drawing.Image)
        Me.ViewMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.ViewMenuItem.Name = "tssHydrolicTensile"
        Me.ViewMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ViewMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ViewMenuItem.Text = "Print"
        '
        'ToolsSeparator
        '
        Me.ToolsSeparator.Name = "mnuFileSeparator2"
        Me.ToolsSeparator.Size = New System.Drawing.Size(151, 6)
        '
        'ThirtyFourthMenuItem
        '
        Me.ThirtyFourthMenuItem.Name = "mnuFileSave"
        Me.ThirtyFourthMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ThirtyFourthMenuItem.Text = "Save"
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.Name = "mnuFileSendToBackGround"
        Me.ToolsMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ToolsMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ToolsMenuItem.Text = "Send to BackGround"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoMenuItem, Me.ImportMenuItem, Me.ExportSeparator, Me.CutMenuItem, Me.PageSetupMenuItem, Me.RecentMenuItem, Me.RecentSeparator, Me.MakeInactiveMenuItem})
        Me.FileMenuItem.Name = StringLookup.jo(707892232)
        Me.FileMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.FileMenuItem.Text = StringLookup.jo(707900154)
        '
        'UndoMenuItem
        '
        Me.UndoMenuItem.Image = CType(resources.GetObject(StringLookup.jo(707892249)), System.Drawing.Image)
        Me.UndoMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.UndoMenuItem.Name = StringLookup.jo(707892283)
        Me.UndoMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.UndoMenuItem.Text = StringLookup.jo(707892295)
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Image = CType(resources.GetObject(StringLookup.jo(707892307)), System.Drawing.Image)
        Me.ImportMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.ImportMenuItem.Name = StringLookup.jo(707892341)
        Me.ImportMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ImportMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ImportMenuItem.Text = StringLookup.jo(707892113)
        '
        'ExportSeparator
        '
        Me.ExportSeparator.Name = StringLookup.jo(707892141)
        Me.ExportSeparator.Size = New System.Drawing.Size(181, 6)
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Image = CType(resources.GetObject(StringLookup.jo(707892151)), System.Drawing.Image)
        Me.CutMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutMenuItem.Name = StringLookup.jo(707892182)
        Me.CutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.CutMenuItem.Text = StringLookup.jo(707892211)
        '
        'PageSetupMenuItem
        '
        Me.PageSetupMenuItem.Image = CType(resources.GetObject(StringLookup.jo(707891980)), System.Drawing.Image)
        Me.PageSetupMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PageSetupMenuItem.Name = StringLookup.jo(707892014)
        Me.PageSetupMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.PageSetupMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.PageSetupMenuItem.Text = StringLookup.jo(707892042)
        '
        'RecentMenuItem
        '
        Me.RecentMenuItem.Enabled = False
        Me.RecentMenuItem.Image = CType(resources.GetObject(StringLookup.jo(707892038)), System.Drawing.Image)
        Me.RecentMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.RecentMenuItem.Name = StringLookup.jo(707892091)
        Me.RecentMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.RecentMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.RecentMenuItem.Text = StringLookup.jo(707891846)
        '
        'RecentSeparator
        '
        Me.RecentSeparator.Name = StringLookup.jo(707891861)
        Me.RecentSeparator.Size = New System.Drawing.Size(181, 6)
        '
        'MakeInactiveMenuItem
        '
        Me.MakeInactiveMenuItem.Name = "mnuFilePrintPreview"
        Me.MakeInactiveMenuItem.ShortcutKeyDisplayString = "Ctrl+I"
        Me.MakeInactiveMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MakeInactiveMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.MakeInactiveMenuItem.Text = "&Preview"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EighthMenuItem, Me.FirstMenuItem, Me.OptionsMenuItem2, Me.HelpTopicMenuItem, Me.WindowMenuItem, Me.NinthMenuItem, Me.EleventhMenuItem, Me.SecondMenuItem, Me.ThirdMenuItem, Me.FifthMenuItem, Me.TenthMenuItem})
        Me.PasteMenuItem.Name = "mnuEdit"
        Me.PasteMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.PasteMenuItem.Text = "&Edit"
        '
        'EighthMenuItem
        '
        Me.EighthMenuItem.Name = "mnuEditUndo"
        Me.EighthMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.EighthMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EighthMenuItem.Text = "&Undo"
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.Name = "mnuEditRedo"
        Me.FirstMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.FirstMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.FirstMenuItem.Text = "&Redo"
        '
        'OptionsMenuItem2
        '
        Me.OptionsMenuItem2.Name = "mnuEditSeparator1"
        Me.OptionsMenuItem2.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.OptionsMenuItem2.Size = New System.Drawing.Size(257, 22)
        Me.OptionsMenuItem2.Text = "Save All"
        '
        'HelpTopicMenuItem
        '
        Me.HelpTopicMenuItem.Name = "mnuEditCut"
        Me.HelpTopicMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.HelpTopicMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.HelpTopicMenuItem.Text = "C&ut"
        '
        'WindowMenuItem
        '
        Me.WindowMenuItem.Name = "mnuEditCopy"
        Me.WindowMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.WindowMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.WindowMenuItem.Text = "C&opy"
        '
        'NinthMenuItem
        '
        Me.NinthMenuItem.Name = "mnuEditPaste"
        Me.NinthMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NinthMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.NinthMenuItem.Text = "&Paste"
        '
        'EleventhMenuItem
        '
        Me.EleventhMenuItem.Name = "mnuEditDelete"
        Me.EleventhMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.EleventhMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EleventhMenuItem.Text = "&Delete"
        '
        'SecondMenuItem
        '
        Me.SecondMenuItem.Name = "Text_insert"
        Me.SecondMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.SecondMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.SecondMenuItem.Text = "Text Insert"
        '
        'ThirdMenuItem
        '
        Me.ThirdMenuItem.Name = StringLookup.jo(707891447)
        Me.ThirdMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.ThirdMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ThirdMenuItem.Text = StringLookup.jo(707891221)
        '
        'FifthMenuItem
        '
        Me.FifthMenuItem.Name = StringLookup.jo(707891235)
        Me.FifthMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.FifthMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.FifthMenuItem.Text = StringLookup.jo(707891268)
        '
        'TenthMenuItem
        '
        Me.TenthMenuItem.Name = StringLookup.jo(707891304)
        Me.TenthMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.TenthMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.TenthMenuItem.Text = StringLookup.jo(707915658)
        '
        'FourthMenuItem
        '
        Me.FourthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NineteenthMenuItem, Me.TwentiethMenuItem, Me.TwentyFirstMenuItem, Me.TwentyThirdMenuItem, Me.TwentySecondMenuItem})
        Me.FourthMenuItem.Name = "mnuView"
        Me.FourthMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.FourthMenuItem.Text = "&View"
        '
        'NineteenthMenuItem
        '
        Me.NineteenthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TwentyFifthMenuItem, Me.TwentyFourthMenuItem, Me.ThirtySecondMenuItem})
        Me.NineteenthMenuItem.Name = "mnuWindowsCascade"
        Me.NineteenthMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.NineteenthMenuItem.Text = "&Cascade"
        '
        'TwentyFifthMenuItem
        '
        Me.TwentyFifthMenuItem.Name = "mnuWindowsArrangeAll"
        Me.TwentyFifthMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.TwentyFifthMenuItem.Text = "Arrange All"
        '
        'TwentyFourthMenuItem
        '
        Me.TwentyFourthMenuItem.Name = "mnuWindowsMinimizeALL"
        Me.TwentyFourthMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.TwentyFourthMenuItem.Text = "Minimize All"
        '
        'ThirtySecondMenuItem
        '
        Me.ThirtySecondMenuItem.Name = "mnuWindowsSeperator"
        Me.ThirtySecondMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ThirtySecondMenuItem.Text = "/"
        '
        'TwentiethMenuItem
        '
        Me.TwentiethMenuItem.Name = "mnuWindowsTileHorizontal"
        Me.TwentiethMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TwentiethMenuItem.Text = "Tile &Horizontal"
        '
        'TwentyFirstMenuItem
        '
        Me.TwentyFirstMenuItem.Name = "mnuWindowsTileVertical"
        Me.TwentyFirstMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TwentyFirstMenuItem.Text = "Tile &Vertical"
        '
        'TwentyThirdMenuItem
        '
        Me.TwentyThirdMenuItem.Name = "mnuWindowsArrangeIcons"
        Me.TwentyThirdMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TwentyThirdMenuItem.Text = "&Arrange Icons"
        '
        'TwentySecondMenuItem
        '
        Me.TwentySecondMenuItem.Name = "mnuWindowsCloseAll"
        Me.TwentySecondMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TwentySecondMenuItem.Text = "Close All"
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToggleMenuItem, Me.RedoMenuItem})
        Me.CloseMenuItem.Name = "mnuStyle"
        Me.CloseMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.CloseMenuItem.Text = "Style"
        '
        'ToggleMenuItem
        '
        Me.ToggleMenuItem.Checked = True
        Me.ToggleMenuItem.CheckOnClick = True
        Me.ToggleMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToggleMenuItem.Name = "mnuStyleVS2005"
        Me.ToggleMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ToggleMenuItem.Text = "VS 2005"
        '
        'RedoMenuItem
        '
        Me.RedoMenuItem.Checked = True
        Me.RedoMenuItem.CheckOnClick = True
        Me.RedoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RedoMenuItem.Name = "mnuStyleOffice2003"
        Me.RedoMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.RedoMenuItem.Text = "Office 2003"
        '
        'HelpTopMenuItem
        '
        Me.HelpTopMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.SixteenthMenuItem, Me.TwelfthMenuItem, Me.SecondSeparator, Me.HelpExtraMenuItem, Me.AboutMenuItem})
        Me.HelpTopMenuItem.Name = "mnuHelp"
        Me.HelpTopMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.HelpTopMenuItem.Text = "&Help"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "mnuHelpContents"
        Me.OpenMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.OpenMenuItem.Text = "&Contents"
        '
        'SixteenthMenuItem
        '
        Me.SixteenthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeventeenthMenuItem, Me.EighteenthMenuItem})
        Me.SixteenthMenuItem.Name = StringLookup.jo(707915064)
        Me.SixteenthMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SixteenthMenuItem.Text = StringLookup.jo(707915098)
        '
        'SeventeenthMenuItem
        '
        Me.SeventeenthMenuItem.Name = StringLookup.jo(707915119)
        Me.SeventeenthMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.SeventeenthMenuItem.Text = StringLookup.jo(707914884)
        '
        'EighteenthMenuItem
        '
        Me.EighteenthMenuItem.Name = StringLookup.jo(707914927)
        Me.EighteenthMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.EighteenthMenuItem.Text = StringLookup.jo(707914956)
        '
        'TwelfthMenuItem
        '
        Me.TwelfthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThirteenthMenuItem, Me.FourteenthMenuItem, Me.ThirdSeparator, Me.FifteenthMenuItem, Me.ThirtyThirdMenuItem})
        Me.TwelfthMenuItem.Name = StringLookup.jo(707914965)
        Me.TwelfthMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.TwelfthMenuItem.Text = StringLookup.jo(707914763)
        '
        'ThirteenthMenuItem
        '
        Me.ThirteenthMenuItem.Name = StringLookup.jo(707914768)
        Me.ThirteenthMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ThirteenthMenuItem.Text = StringLookup.jo(707914801)
        '
        'FourteenthMenuItem
        '
        Me.FourteenthMenuItem.Enabled = False
        Me.FourteenthMenuItem.Name = StringLookup.jo(707914817)
        Me.FourteenthMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.FourteenthMenuItem.Text = StringLookup.jo(707914851)
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = StringLookup.jo(707914868)
        Me.ThirdSeparator.Size = New System.Drawing.Size(173, 6)
        '
        'FifteenthMenuItem
        '
        Me.FifteenthMenuItem.Name = StringLookup.jo(707914641)
        Me.FifteenthMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.FifteenthMenuItem.Text = StringLookup.jo(707914678)
        '
        'ThirtyThirdMenuItem
        '
        Me.ThirtyThirdMenuItem.Name = StringLookup.jo(707914718)
        Me.ThirtyThirdMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ThirtyThirdMenuItem.Text = StringLookup.jo(707914742)
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "ToolStripSeparator4"
        Me.SecondSeparator.Size = New System.Drawing.Size(173, 6)
        '
        'HelpExtraMenuItem
        '
        Me.HelpExtraMenuItem.Name = StringLookup.jo(707914554)
        Me.HelpExtraMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.HelpExtraMenuItem.Text = StringLookup.jo(707914584)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "mnuHelpAbout"
        Me.AboutMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AboutMenuItem.Text = "&About..."
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportMenuItem, Me.PrintMenuItem, Me.SaveMenuItem, Me.QuaternaryMenuItem, Me.TertiaryMenuItem})
        Me.ExitMenuItem.Name = "mnuInsert"
        Me.ExitMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ExitMenuItem.Text = "&Insert"
        '
        'ReportMenuItem
        '
        Me.ReportMenuItem.Name = "miInsertDate"
        Me.ReportMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ReportMenuItem.Text = "Date and Time"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "miInsertTime"
        Me.PrintMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PrintMenuItem.Text = "Line Break"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "InsertSignature"
        Me.SaveMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SaveMenuItem.Text = "Signature"
        '
        'QuaternaryMenuItem
        '
        Me.QuaternaryMenuItem.Name = StringLookup.jo(707914327)
        Me.QuaternaryMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.QuaternaryMenuItem.Text = StringLookup.jo(707914359)
        '
        'TertiaryMenuItem
        '
        Me.TertiaryMenuItem.Name = StringLookup.jo(707914118)
        Me.TertiaryMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TertiaryMenuItem.Text = StringLookup.jo(707914170)
        '
        'ProgramMenuItem
        '
        Me.ProgramMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrimaryMenuItem, Me.ThirtyFifthMenuItem, Me.ProgramSeparator, Me.SecondaryMenuItem, Me.LicenseMenuItem, Me.ThirtyFirstMenuItem})
        Me.ProgramMenuItem.Name = StringLookup.jo(707914177)
        Me.ProgramMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ProgramMenuItem.Text = StringLookup.jo(707914206)
        '
        'PrimaryMenuItem
        '
        Me.PrimaryMenuItem.Name = StringLookup.jo(707914218)
        Me.PrimaryMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.PrimaryMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.PrimaryMenuItem.Text = StringLookup.jo(707913994)
        '
        'ThirtyFifthMenuItem
        '
        Me.ThirtyFifthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThirtySixthMenuItem, Me.ThirtySeventhMenuItem, Me.FortiethMenuItem, Me.FortyFirstMenuItem, Me.UsersMenuItem, Me.BackupRestoreMenuItem})
        Me.ThirtyFifthMenuItem.Name = StringLookup.jo(707914010)
        Me.ThirtyFifthMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ThirtyFifthMenuItem.Text = StringLookup.jo(707914021)
        '
        'ThirtySixthMenuItem
        '
        Me.ThirtySixthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThirtyEighthMenuItem, Me.ThirtyNinthMenuItem, Me.FortyThirdMenuItem, Me.FortyFourthMenuItem, Me.FortySecondMenuItem, Me.GeneralSettingsMenuItem, Me.CreateSubjectsMenuItem, Me.CreateTermsMenuItem, Me.CreateSchoolUnitsMenuItem, Me.CreateUnitTypeMenuItem, Me.CreateLevelsMenuItem, Me.CreateGradesMenuItem, Me.CreateStudentSubjectsMenuItem})
        Me.ThirtySixthMenuItem.Name = StringLookup.jo(707914057)
        Me.ThirtySixthMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ThirtySixthMenuItem.Text = StringLookup.jo(707914071)
        '
        'ThirtyEighthMenuItem
        '
        Me.ThirtyEighthMenuItem.Name = StringLookup.jo(707914082)
        Me.ThirtyEighthMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ThirtyEighthMenuItem.Text = StringLookup.jo(707913859)
        '
        'ThirtyNinthMenuItem
        '
        Me.ThirtyNinthMenuItem.Name = StringLookup.jo(707913872)
        Me.ThirtyNinthMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ThirtyNinthMenuItem.Text = StringLookup.jo(707913904)
        '
        'FortyThirdMenuItem
        '
        Me.FortyThirdMenuItem.Name = StringLookup.jo(707913920)
        Me.FortyThirdMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.FortyThirdMenuItem.Text = StringLookup.jo(707913953)
        '
        'FortyFourthMenuItem
        '
        Me.FortyFourthMenuItem.Name = StringLookup.jo(707913969)
        Me.FortyFourthMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.FortyFourthMenuItem.Text = StringLookup.jo(707913745)
        '
        'FortySecondMenuItem
        '
        Me.FortySecondMenuItem.Name = StringLookup.jo(707913784)
        Me.FortySecondMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.FortySecondMenuItem.Text = StringLookup.jo(707913822)
        '
        'GeneralSettingsMenuItem
        '
        Me.GeneralSettingsMenuItem.Name = StringLookup.jo(707913829)
        Me.GeneralSettingsMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.GeneralSettingsMenuItem.Text = StringLookup.jo(707913626)
        '
        'CreateSubjectsMenuItem
        '
        Me.CreateSubjectsMenuItem.Name = StringLookup.jo(707913635)
        Me.CreateSubjectsMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateSubjectsMenuItem.Text = StringLookup.jo(707913689)
        '
        'CreateTermsMenuItem
        '
        Me.CreateTermsMenuItem.Name = StringLookup.jo(707913711)
        Me.CreateTermsMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateTermsMenuItem.Text = StringLookup.jo(707913472)
        '
        'CreateSchoolUnitsMenuItem
        '
        Me.CreateSchoolUnitsMenuItem.Name = StringLookup.jo(707913493)
        Me.CreateSchoolUnitsMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateSchoolUnitsMenuItem.Text = StringLookup.jo(707913549)
        '
        'CreateUnitTypeMenuItem
        '
        Me.CreateUnitTypeMenuItem.Name = StringLookup.jo(707913559)
        Me.CreateUnitTypeMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateUnitTypeMenuItem.Text = StringLookup.jo(707913357)
        '
        'CreateLevelsMenuItem
        '
        Me.CreateLevelsMenuItem.Name = StringLookup.jo(707913365)
        Me.CreateLevelsMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateLevelsMenuItem.Text = StringLookup.jo(707913417)
        '
        'CreateGradesMenuItem
        '
        Me.CreateGradesMenuItem.Name = StringLookup.jo(707913437)
        Me.CreateGradesMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateGradesMenuItem.Text = StringLookup.jo(707913457)
        '
        'CreateStudentSubjectsMenuItem
        '
        Me.CreateStudentSubjectsMenuItem.Name = StringLookup.jo(707913221)
        Me.CreateStudentSubjectsMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateStudentSubjectsMenuItem.Text = StringLookup.jo(707913264)
        '
        'ThirtySeventhMenuItem
        '
        Me.ThirtySeventhMenuItem.Name = StringLookup.jo(707913310)
        Me.ThirtySeventhMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ThirtySeventhMenuItem.Text = StringLookup.jo(707913333)
        '
        'FortiethMenuItem
        '
        Me.FortiethMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenuItem, Me.ImportMenuItem2})
        Me.FortiethMenuItem.Name = StringLookup.jo(707913093)
        Me.FortiethMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.FortiethMenuItem.Text = StringLookup.jo(707913122)
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.Name = StringLookup.jo(707913160)
        Me.OptionsMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.OptionsMenuItem.Text = StringLookup.jo(707913171)
        '
        'ImportMenuItem2
        '
        Me.ImportMenuItem2.Name = StringLookup.jo(707913198)
        Me.ImportMenuItem2.Size = New System.Drawing.Size(110, 22)
        Me.ImportMenuItem2.Text = StringLookup.jo(707912975)
        '
        'FortyFirstMenuItem
        '
        Me.FortyFirstMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EndSessionMenuItem, Me.ForceGraduationMenuItem, Me.RecordScoreMenuItem})
        Me.FortyFirstMenuItem.Name = StringLookup.jo(707912986)
        Me.FortyFirstMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.FortyFirstMenuItem.Text = StringLookup.jo(707913023)
        '
        'EndSessionMenuItem
        '
        Me.EndSessionMenuItem.Name = StringLookup.jo(707913031)
        Me.EndSessionMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EndSessionMenuItem.Text = StringLookup.jo(707913080)
        '
        'ForceGraduationMenuItem
        '
        Me.ForceGraduationMenuItem.Name = StringLookup.jo(707912842)
        Me.ForceGraduationMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ForceGraduationMenuItem.Text = StringLookup.jo(707912866)
        '
        'RecordScoreMenuItem
        '
        Me.RecordScoreMenuItem.Name = StringLookup.jo(707912907)
        Me.RecordScoreMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.RecordScoreMenuItem.Text = StringLookup.jo(707912943)
        '
        'UsersMenuItem
        '
        Me.UsersMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateUserMenuItem})
        Me.UsersMenuItem.Name = StringLookup.jo(707912944)
        Me.UsersMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.UsersMenuItem.Text = StringLookup.jo(707898853)
        '
        'CreateUserMenuItem
        '
        Me.CreateUserMenuItem.Name = StringLookup.jo(707912720)
        Me.CreateUserMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.CreateUserMenuItem.Text = StringLookup.jo(707912754)
        '
        'BackupRestoreMenuItem
        '
        Me.BackupRestoreMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupMenuItem, Me.RestoreMenuItem})
        Me.BackupRestoreMenuItem.Name = StringLookup.jo(707912775)
        Me.BackupRestoreMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.BackupRestoreMenuItem.Text = StringLookup.jo(707912826)
        '
        'BackupMenuItem
        '
        Me.BackupMenuItem.Name = StringLookup.jo(707912579)
        Me.BackupMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.BackupMenuItem.Text = StringLookup.jo(707912609)
        '
        'RestoreMenuItem
        '
        Me.RestoreMenuItem.Name = StringLookup.jo(707912636)
        Me.RestoreMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.RestoreMenuItem.Text = StringLookup.jo(707912669)
        '
        'ProgramSeparator
        '
        Me.ProgramSeparator.Name = StringLookup.jo(707912683)
        Me.ProgramSeparator.Size = New System.Drawing.Size(165, 6)
        '
        'SecondaryMenuItem
        '
        Me.SecondaryMenuItem.Name = StringLookup.jo(707912693)
        Me.SecondaryMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SecondaryMenuItem.Text = StringLookup.jo(707912464)
        '
        'ThirtyFirstMenuItem
        '
        Me.ThirtyFirstMenuItem.Name = StringLookup.jo(707912483)
        Me.ThirtyFirstMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ThirtyFirstMenuItem.Text = StringLookup.jo(707912500)
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintButton, Me.HelpButton, Me.HelpSeparator, Me.EditButton, Me.ToolbarSeparator, Me.NewButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStrip.Name = "ToolStrip1"
        Me.MainToolStrip.Size = New System.Drawing.Size(632, 25)
        Me.MainToolStrip.TabIndex = 6
        Me.MainToolStrip.Text = "ToolStrip1"
        '
        'PrintButton
        '
        Me.PrintButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintButton.Image = CType(resources.GetObject("tsbNew.Image"), System.Drawing.Image)
        Me.PrintButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintButton.Name = "tsbNew"
        Me.PrintButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintButton.Text = "&New"
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpButton.Name = "tsbOpen"
        Me.HelpButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpButton.Text = "&Open"
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "ToolStripSeparator3"
        Me.HelpSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'EditButton
        '
        Me.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditButton.Enabled = False
        Me.EditButton.Image = CType(resources.GetObject("tsbHelp.Image"), System.Drawing.Image)
        Me.EditButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.EditButton.Name = "tsbHelp"
        Me.EditButton.Size = New System.Drawing.Size(23, 22)
        Me.EditButton.Text = "&Help"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolStripSeparator9"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'NewButton
        '
        Me.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.NewButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewButton.Name = "btnExit"
        Me.NewButton.Size = New System.Drawing.Size(23, 22)
        Me.NewButton.Text = "E&xit"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ProgressBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 431)
        Me.StatusStrip.Name = "ssMainStatus"
        Me.StatusStrip.Size = New System.Drawing.Size(632, 22)
        Me.StatusStrip.TabIndex = 7
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "tsslblCurrentUser"
        Me.StatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.StatusLabel.Text = "empty"
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "tsProgressBar1"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar.Visible = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Title = "Open Recommendation"
        Me.OpenFileDialog.ValidateNames = False
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "rft"
        '
        'FileOpenDialog
        '
        Me.FileOpenDialog.FileName = "*.rft"
        '
        'ContextHelpProvider
        '
        Me.ContextHelpProvider.HelpNamespace = "C:\Program Files\Bulet.chm"
        '
        'LicenseMenuItem
        '
        Me.LicenseMenuItem.Name = "MenuItem27"
        Me.LicenseMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.LicenseMenuItem.Text = "Manual for Product"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 453)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        MyBase.MainMenuStrip = Me.MainMenuStrip
        Me.Name = "Main"
        Me.Text = "SELNEZO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
