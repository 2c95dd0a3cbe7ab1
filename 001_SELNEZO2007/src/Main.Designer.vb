Partial Class Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip
        Me.TopFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SandMarkingSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SandMarkingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CostingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DesizingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceiveSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ReceiveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SendToBackgroundMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeInactiveSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MakeInactiveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditUndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditRedoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditSaveAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditCutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditDeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditTextInsertMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FifthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CascadeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrangeAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinimizeAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtySecondMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileHorizontalMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileVerticalMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrangeIconsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StyleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleToolbarMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleStatusBarMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpTopMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpContentsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SixteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewLogMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLogFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TwelfthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SynchronizeRecordNumbersMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAndEndSessionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.FifteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirtyThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpExtraSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.HelpExtraMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertDateAndTimeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertLineBreakMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertSignatureMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuaternaryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TertiaryMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgramMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenHelpFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.RegistrationMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.CreateDatabaseButton = New System.Windows.Forms.ToolStripButton
        Me.OpenDatabaseButton = New System.Windows.Forms.ToolStripButton
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.OpenHelpFileButton = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ExitProgramButton = New System.Windows.Forms.ToolStripButton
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
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TopFileMenuItem, Me.FileMenuItem, Me.EditMenuItem, Me.ViewMenuItem, Me.StyleMenuItem, Me.HelpTopMenuItem, Me.InsertMenuItem, Me.ProgramMenuItem})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.MdiWindowListItem = Me.InsertMenuItem
        Me.MainMenuStrip.Name = "MenuStrip1"
        Me.MainMenuStrip.Size = New System.Drawing.Size(632, 24)
        Me.MainMenuStrip.TabIndex = 5
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'TopFileMenuItem
        '
        Me.TopFileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateDatabaseMenuItem, Me.OpenDatabaseMenuItem, Me.SandMarkingSeparator, Me.SandMarkingMenuItem, Me.BackupDatabaseMenuItem, Me.RestoreDatabaseMenuItem, Me.PrintSeparator, Me.PrintMenuItem, Me.SaveSeparator, Me.SaveMenuItem, Me.SendToBackgroundMenuItem})
        Me.TopFileMenuItem.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.TopFileMenuItem.Name = "mnuFile"
        Me.TopFileMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.TopFileMenuItem.Text = "&File"
        '
        'CreateDatabaseMenuItem
        '
        Me.CreateDatabaseMenuItem.Image = CType(resources.GetObject("mnuFileNew.Image"), System.Drawing.Image)
        Me.CreateDatabaseMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CreateDatabaseMenuItem.Name = "mnuFileNew"
        Me.CreateDatabaseMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.CreateDatabaseMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.CreateDatabaseMenuItem.Text = "&New"
        '
        'OpenDatabaseMenuItem
        '
        Me.OpenDatabaseMenuItem.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.OpenDatabaseMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenDatabaseMenuItem.Name = "mnuFileOpen"
        Me.OpenDatabaseMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenDatabaseMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.OpenDatabaseMenuItem.Text = "&Open"
        '
        'SandMarkingSeparator
        '
        Me.SandMarkingSeparator.Name = "tssdspSandMarking"
        Me.SandMarkingSeparator.Size = New System.Drawing.Size(151, 6)
        '
        'SandMarkingMenuItem
        '
        Me.SandMarkingMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CostingMenuItem, Me.DesizingMenuItem, Me.ReceiveSeparator, Me.ReceiveMenuItem, Me.ProductionMenuItem})
        Me.SandMarkingMenuItem.Name = "mnuSandDesizing"
        Me.SandMarkingMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SandMarkingMenuItem.Text = "Sand Marking"
        '
        'CostingMenuItem
        '
        Me.CostingMenuItem.Name = "mnuSandDesizing_Bottom"
        Me.CostingMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CostingMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.CostingMenuItem.Text = "Costing"
        '
        'DesizingMenuItem
        '
        Me.DesizingMenuItem.Name = "mnuSandDesizing_Mound"
        Me.DesizingMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DesizingMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DesizingMenuItem.Text = "Desizing (Function) "
        '
        'ReceiveSeparator
        '
        Me.ReceiveSeparator.Name = StringLookup.jo(707892821)
        Me.ReceiveSeparator.Size = New System.Drawing.Size(222, 6)
        '
        'ReceiveMenuItem
        '
        Me.ReceiveMenuItem.Name = "mnuSandPreparation_Receive"
        Me.ReceiveMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ReceiveMenuItem.Text = "Receive"
        '
        'ProductionMenuItem
        '
        Me.ProductionMenuItem.Name = "mnuSandMarking_Production"
        Me.ProductionMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ProductionMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ProductionMenuItem.Text = "Production"
        '
        'BackupDatabaseMenuItem
        '
        Me.BackupDatabaseMenuItem.Name = "mnuSandMarking_Sampling"
        Me.BackupDatabaseMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BackupDatabaseMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.BackupDatabaseMenuItem.Text = "Sampling"
        '
        'RestoreDatabaseMenuItem
        '
        Me.RestoreDatabaseMenuItem.Name = "mnuSandMarking_Issue"
        Me.RestoreDatabaseMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RestoreDatabaseMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.RestoreDatabaseMenuItem.Text = "Issue"
        '
        'PrintSeparator
        '
        Me.PrintSeparator.Name = "mnuFileSeparator1"
        Me.PrintSeparator.Size = New System.Drawing.Size(151, 6)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Enabled = False
        Me.PrintMenuItem.Image = CType(resources.GetObject("tssHydrolicTensile.Image"), System.Drawing.Image)
        Me.PrintMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintMenuItem.Name = "tssHydrolicTensile"
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.PrintMenuItem.Text = "Print"
        '
        'SaveSeparator
        '
        Me.SaveSeparator.Name = "mnuFileSeparator2"
        Me.SaveSeparator.Size = New System.Drawing.Size(151, 6)
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "mnuFileSave"
        Me.SaveMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SaveMenuItem.Text = "Save"
        '
        'SendToBackgroundMenuItem
        '
        Me.SendToBackgroundMenuItem.Name = "mnuFileSendToBackGround"
        Me.SendToBackgroundMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.SendToBackgroundMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SendToBackgroundMenuItem.Text = "Send to BackGround"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoMenuItem, Me.ImportMenuItem, Me.CutSeparator, Me.CutMenuItem, Me.CopyMenuItem, Me.PasteMenuItem, Me.MakeInactiveSeparator, Me.MakeInactiveMenuItem})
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
        'CutSeparator
        '
        Me.CutSeparator.Name = StringLookup.jo(707892141)
        Me.CutSeparator.Size = New System.Drawing.Size(181, 6)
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
        'CopyMenuItem
        '
        Me.CopyMenuItem.Image = CType(resources.GetObject(StringLookup.jo(707891980)), System.Drawing.Image)
        Me.CopyMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyMenuItem.Name = StringLookup.jo(707892014)
        Me.CopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.CopyMenuItem.Text = StringLookup.jo(707892042)
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Enabled = False
        Me.PasteMenuItem.Image = CType(resources.GetObject(StringLookup.jo(707892038)), System.Drawing.Image)
        Me.PasteMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteMenuItem.Name = StringLookup.jo(707892091)
        Me.PasteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.PasteMenuItem.Text = StringLookup.jo(707891846)
        '
        'MakeInactiveSeparator
        '
        Me.MakeInactiveSeparator.Name = StringLookup.jo(707891861)
        Me.MakeInactiveSeparator.Size = New System.Drawing.Size(181, 6)
        '
        'MakeInactiveMenuItem
        '
        Me.MakeInactiveMenuItem.Name = "mnuFilePrintPreview"
        Me.MakeInactiveMenuItem.ShortcutKeyDisplayString = "Ctrl+I"
        Me.MakeInactiveMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MakeInactiveMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.MakeInactiveMenuItem.Text = "&Preview"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditUndoMenuItem, Me.EditRedoMenuItem, Me.EditSaveAllMenuItem, Me.EditCutMenuItem, Me.EditCopyMenuItem, Me.EditPasteMenuItem, Me.EditDeleteMenuItem, Me.EditTextInsertMenuItem, Me.ThirdMenuItem, Me.FifthMenuItem, Me.TenthMenuItem})
        Me.EditMenuItem.Name = "mnuEdit"
        Me.EditMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.EditMenuItem.Text = "&Edit"
        '
        'EditUndoMenuItem
        '
        Me.EditUndoMenuItem.Name = "mnuEditUndo"
        Me.EditUndoMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.EditUndoMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditUndoMenuItem.Text = "&Undo"
        '
        'EditRedoMenuItem
        '
        Me.EditRedoMenuItem.Name = "mnuEditRedo"
        Me.EditRedoMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.EditRedoMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditRedoMenuItem.Text = "&Redo"
        '
        'EditSaveAllMenuItem
        '
        Me.EditSaveAllMenuItem.Name = "mnuEditSeparator1"
        Me.EditSaveAllMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.EditSaveAllMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditSaveAllMenuItem.Text = "Save All"
        '
        'EditCutMenuItem
        '
        Me.EditCutMenuItem.Name = "mnuEditCut"
        Me.EditCutMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.EditCutMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditCutMenuItem.Text = "C&ut"
        '
        'EditCopyMenuItem
        '
        Me.EditCopyMenuItem.Name = "mnuEditCopy"
        Me.EditCopyMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.EditCopyMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditCopyMenuItem.Text = "C&opy"
        '
        'EditPasteMenuItem
        '
        Me.EditPasteMenuItem.Name = "mnuEditPaste"
        Me.EditPasteMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.EditPasteMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditPasteMenuItem.Text = "&Paste"
        '
        'EditDeleteMenuItem
        '
        Me.EditDeleteMenuItem.Name = "mnuEditDelete"
        Me.EditDeleteMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.EditDeleteMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditDeleteMenuItem.Text = "&Delete"
        '
        'EditTextInsertMenuItem
        '
        Me.EditTextInsertMenuItem.Name = "Text_insert"
        Me.EditTextInsertMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.EditTextInsertMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EditTextInsertMenuItem.Text = "Text Insert"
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
        'ViewMenuItem
        '
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeMenuItem, Me.TileHorizontalMenuItem, Me.TileVerticalMenuItem, Me.ArrangeIconsMenuItem, Me.CloseAllMenuItem})
        Me.ViewMenuItem.Name = "mnuView"
        Me.ViewMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ViewMenuItem.Text = "&View"
        '
        'CascadeMenuItem
        '
        Me.CascadeMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArrangeAllMenuItem, Me.MinimizeAllMenuItem, Me.ThirtySecondMenuItem})
        Me.CascadeMenuItem.Name = "mnuWindowsCascade"
        Me.CascadeMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.CascadeMenuItem.Text = "&Cascade"
        '
        'ArrangeAllMenuItem
        '
        Me.ArrangeAllMenuItem.Name = "mnuWindowsArrangeAll"
        Me.ArrangeAllMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ArrangeAllMenuItem.Text = "Arrange All"
        '
        'MinimizeAllMenuItem
        '
        Me.MinimizeAllMenuItem.Name = "mnuWindowsMinimizeALL"
        Me.MinimizeAllMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.MinimizeAllMenuItem.Text = "Minimize All"
        '
        'ThirtySecondMenuItem
        '
        Me.ThirtySecondMenuItem.Name = "mnuWindowsSeperator"
        Me.ThirtySecondMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ThirtySecondMenuItem.Text = "/"
        '
        'TileHorizontalMenuItem
        '
        Me.TileHorizontalMenuItem.Name = "mnuWindowsTileHorizontal"
        Me.TileHorizontalMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TileHorizontalMenuItem.Text = "Tile &Horizontal"
        '
        'TileVerticalMenuItem
        '
        Me.TileVerticalMenuItem.Name = "mnuWindowsTileVertical"
        Me.TileVerticalMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TileVerticalMenuItem.Text = "Tile &Vertical"
        '
        'ArrangeIconsMenuItem
        '
        Me.ArrangeIconsMenuItem.Name = "mnuWindowsArrangeIcons"
        Me.ArrangeIconsMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ArrangeIconsMenuItem.Text = "&Arrange Icons"
        '
        'CloseAllMenuItem
        '
        Me.CloseAllMenuItem.Name = "mnuWindowsCloseAll"
        Me.CloseAllMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.CloseAllMenuItem.Text = "Close All"
        '
        'StyleMenuItem
        '
        Me.StyleMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToggleToolbarMenuItem, Me.ToggleStatusBarMenuItem})
        Me.StyleMenuItem.Name = "mnuStyle"
        Me.StyleMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.StyleMenuItem.Text = "Style"
        '
        'ToggleToolbarMenuItem
        '
        Me.ToggleToolbarMenuItem.Checked = True
        Me.ToggleToolbarMenuItem.CheckOnClick = True
        Me.ToggleToolbarMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToggleToolbarMenuItem.Name = "mnuStyleVS2005"
        Me.ToggleToolbarMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ToggleToolbarMenuItem.Text = "VS 2005"
        '
        'ToggleStatusBarMenuItem
        '
        Me.ToggleStatusBarMenuItem.Checked = True
        Me.ToggleStatusBarMenuItem.CheckOnClick = True
        Me.ToggleStatusBarMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToggleStatusBarMenuItem.Name = "mnuStyleOffice2003"
        Me.ToggleStatusBarMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ToggleStatusBarMenuItem.Text = "Office 2003"
        '
        'HelpTopMenuItem
        '
        Me.HelpTopMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpContentsMenuItem, Me.SixteenthMenuItem, Me.TwelfthMenuItem, Me.HelpExtraSeparator, Me.HelpExtraMenuItem, Me.AboutMenuItem})
        Me.HelpTopMenuItem.Name = "mnuHelp"
        Me.HelpTopMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.HelpTopMenuItem.Text = "&Help"
        '
        'HelpContentsMenuItem
        '
        Me.HelpContentsMenuItem.Name = "mnuHelpContents"
        Me.HelpContentsMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.HelpContentsMenuItem.Text = "&Contents"
        '
        'SixteenthMenuItem
        '
        Me.SixteenthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewLogMenuItem, Me.OpenLogFileMenuItem})
        Me.SixteenthMenuItem.Name = StringLookup.jo(707915064)
        Me.SixteenthMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SixteenthMenuItem.Text = StringLookup.jo(707915098)
        '
        'ViewLogMenuItem
        '
        Me.ViewLogMenuItem.Name = StringLookup.jo(707915119)
        Me.ViewLogMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ViewLogMenuItem.Text = StringLookup.jo(707914884)
        '
        'OpenLogFileMenuItem
        '
        Me.OpenLogFileMenuItem.Name = StringLookup.jo(707914927)
        Me.OpenLogFileMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.OpenLogFileMenuItem.Text = StringLookup.jo(707914956)
        '
        'TwelfthMenuItem
        '
        Me.TwelfthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SynchronizeRecordNumbersMenuItem, Me.CloseAndEndSessionMenuItem, Me.ThirdSeparator, Me.FifteenthMenuItem, Me.ThirtyThirdMenuItem})
        Me.TwelfthMenuItem.Name = StringLookup.jo(707914965)
        Me.TwelfthMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.TwelfthMenuItem.Text = StringLookup.jo(707914763)
        '
        'SynchronizeRecordNumbersMenuItem
        '
        Me.SynchronizeRecordNumbersMenuItem.Name = StringLookup.jo(707914768)
        Me.SynchronizeRecordNumbersMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SynchronizeRecordNumbersMenuItem.Text = StringLookup.jo(707914801)
        '
        'CloseAndEndSessionMenuItem
        '
        Me.CloseAndEndSessionMenuItem.Enabled = False
        Me.CloseAndEndSessionMenuItem.Name = StringLookup.jo(707914817)
        Me.CloseAndEndSessionMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CloseAndEndSessionMenuItem.Text = StringLookup.jo(707914851)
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
        'HelpExtraSeparator
        '
        Me.HelpExtraSeparator.Name = "ToolStripSeparator4"
        Me.HelpExtraSeparator.Size = New System.Drawing.Size(173, 6)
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
        'InsertMenuItem
        '
        Me.InsertMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertDateAndTimeMenuItem, Me.InsertLineBreakMenuItem, Me.InsertSignatureMenuItem, Me.QuaternaryMenuItem, Me.TertiaryMenuItem})
        Me.InsertMenuItem.Name = "mnuInsert"
        Me.InsertMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.InsertMenuItem.Text = "&Insert"
        '
        'InsertDateAndTimeMenuItem
        '
        Me.InsertDateAndTimeMenuItem.Name = "miInsertDate"
        Me.InsertDateAndTimeMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.InsertDateAndTimeMenuItem.Text = "Date and Time"
        '
        'InsertLineBreakMenuItem
        '
        Me.InsertLineBreakMenuItem.Name = "miInsertTime"
        Me.InsertLineBreakMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.InsertLineBreakMenuItem.Text = "Line Break"
        '
        'InsertSignatureMenuItem
        '
        Me.InsertSignatureMenuItem.Name = "InsertSignature"
        Me.InsertSignatureMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.InsertSignatureMenuItem.Text = "Signature"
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
        Me.ProgramMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenHelpFileMenuItem, Me.ThirtyFifthMenuItem, Me.ProgramSeparator, Me.SecondaryMenuItem, Me.LicenseMenuItem, Me.RegistrationMenuItem})
        Me.ProgramMenuItem.Name = StringLookup.jo(707914177)
        Me.ProgramMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ProgramMenuItem.Text = StringLookup.jo(707914206)
        '
        'OpenHelpFileMenuItem
        '
        Me.OpenHelpFileMenuItem.Name = StringLookup.jo(707914218)
        Me.OpenHelpFileMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.OpenHelpFileMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.OpenHelpFileMenuItem.Text = StringLookup.jo(707913994)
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
        'RegistrationMenuItem
        '
        Me.RegistrationMenuItem.Name = StringLookup.jo(707912483)
        Me.RegistrationMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RegistrationMenuItem.Text = StringLookup.jo(707912500)
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateDatabaseButton, Me.OpenDatabaseButton, Me.HelpSeparator, Me.OpenHelpFileButton, Me.ToolbarSeparator, Me.ExitProgramButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStrip.Name = "ToolStrip1"
        Me.MainToolStrip.Size = New System.Drawing.Size(632, 25)
        Me.MainToolStrip.TabIndex = 6
        Me.MainToolStrip.Text = "ToolStrip1"
        '
        'CreateDatabaseButton
        '
        Me.CreateDatabaseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CreateDatabaseButton.Image = CType(resources.GetObject("tsbNew.Image"), System.Drawing.Image)
        Me.CreateDatabaseButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.CreateDatabaseButton.Name = "tsbNew"
        Me.CreateDatabaseButton.Size = New System.Drawing.Size(23, 22)
        Me.CreateDatabaseButton.Text = "&New"
        '
        'OpenDatabaseButton
        '
        Me.OpenDatabaseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenDatabaseButton.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.OpenDatabaseButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenDatabaseButton.Name = "tsbOpen"
        Me.OpenDatabaseButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenDatabaseButton.Text = "&Open"
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "ToolStripSeparator3"
        Me.HelpSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'OpenHelpFileButton
        '
        Me.OpenHelpFileButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenHelpFileButton.Enabled = False
        Me.OpenHelpFileButton.Image = CType(resources.GetObject("tsbHelp.Image"), System.Drawing.Image)
        Me.OpenHelpFileButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenHelpFileButton.Name = "tsbHelp"
        Me.OpenHelpFileButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenHelpFileButton.Text = "&Help"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolStripSeparator9"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ExitProgramButton
        '
        Me.ExitProgramButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitProgramButton.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.ExitProgramButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.ExitProgramButton.Name = "btnExit"
        Me.ExitProgramButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitProgramButton.Text = "E&xit"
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
