' Menu and toolbar commands for the main MDI window: create a new database file from a copy of one
' stored under the startup folder, open an existing one, copy and paste with text boxes and combo
' boxes in the active child, arrange child windows, and clean up when the form closes. Both
' database commands first call CheckState and close child windows. They then record the chosen
' path in a registry value under the current user and open a SqlConnection whose string embeds
' that path. They fill a settings table and set the shared fields _databasePath,
' _connectionString, _currentKey, _permissions, _hasChanges and _lastLoginTime, which the rest of
' the form reads. Creating runs user, unit and password dialogs in turn. Opening loops on a login
' dialog until it succeeds or the user gives up. Both make sure two working folders under
' GetDirectory exist, and the second of them is deleted when the form closes.
#Region " Imports "

Imports System.Data.SqlClient
Imports Microsoft.Win32

#End Region

Partial Public Class Main
    Inherits Form

#Region " Old Code "

#Region " Variables "

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Builds a new database file and logs in to it. The steps are: close children, pick a target
    ''' with SaveFileDialog, copy the file with retries, store the path, read the settings table to
    ''' set the title, then run the user, unit and password dialogs. The progress bar runs from 0 to
    ''' 100 and moves forward as each stage completes.
    ''' </summary>
    Private Sub OnCreateDatabase( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles CreateDatabaseMenuItem.Click, CreateDatabaseButton.Click

        ' A True result from CheckState stops the command before the status bar or progress bar is
        ' touched.
        If CheckState() Then

            Exit Sub

        End If

        Dim Count As Integer = 0

        SetStatusMessage(StringTable.GetWord(707919055))

        Me.ProgressBar.Visible = True
        Me.ProgressBar.Maximum = 100
        Me.ProgressBar.Minimum = 0
        Me.ProgressBar.Value = 5

        ' Each open child is asked to close before the database changes. The result of each Close
        ' is not checked here.
        For Each CurrentForm As Form In Me.MdiChildren

            CurrentForm.Close()

        Next

        ' Declared As Object but only used in string concatenation. The file actually copied is
        ' this folder path plus a second table word.
        Dim mstrMDBCurrentLocation As Object = _
            System.Windows.Forms.Application.StartupPath & StringTable.GetWord(707919072)

        Dim strMDBFileLocation As String = String.Empty
        Dim OpenMDBFileName As String = String.Empty

        With Me.SaveFileDialog

            ' The same filter is given to OpenFileDialog in OnOpenDatabase, so both commands offer
            ' the same file types.
            .Filter = StringTable.GetWord(707919102)
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

            ' A cancelled dialog skips straight to the folder creation and progress bar reset at
            ' the end of the method.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                SetStatusMessage(StringTable.GetWord(707918871))
                Me.ProgressBar.Value = 10

                ' Retry loop. Count rises only after a failed copy whose Err.Number is 57 and a
                ' successful delete of the target. The copy is tried with Count 0, 1, … 11 and
                ' gives up on the next failure, so there are at most 12 copy attempts. Any other
                ' error number ends the command at once.
                Do

                    Try

                        ' File.Copy without the overwrite flag throws when the target already
                        ' exists, which sends control to the Catch. After the copy, a companion
                        ' file is removed. Its name is the chosen path minus its last four
                        ' characters plus a table word, so "D:\Data\School.abc" becomes
                        ' "D:\Data\School" before the suffix is added.
                        System.IO.File.Copy( _
                            mstrMDBCurrentLocation & StringTable.GetWord(707918914), .FileName)
                        ' Delete file from folder

                        System.IO.File.Delete( _
                            Strings.Left(.FileName, Len(.FileName) - 4) & StringTable.GetWord(707918930))
                        Me.ProgressBar.Value = 20
                        Exit Do

                    Catch

                        ' unable to write to file.  Retry up to the maximum
                        ' specified.
                        If Count > 10 Then

                            MessageDialogs.DisplayMessage( _
                                StringTable.GetWord(707918947), 0, 0, False, Windows.Forms.DialogResult.OK)

                            Me.ProgressBar.Visible = False
                            Me.ClearStatusMessage()
                            Exit Sub

                        Else

                            ' Only this error number leads to deleting the partly written or
                            ' existing target and trying again. If that delete also fails, the
                            ' command ends with the same message as the retry limit.
                            If Err.Number = 57 Then
                                Try

                                    System.IO.File.Delete(.FileName)
                                    Count += 1

                                Catch

                                    MessageDialogs.DisplayMessage( _
                                        StringTable.GetWord(707918947), 0, 0, False, Windows.Forms.DialogResult.OK)

                                    Me.ProgressBar.Visible = False
                                    Me.ClearStatusMessage()
                                    Exit Sub

                                End Try
                            Else

                                MessageDialogs.DisplayMessage( _
                                    StringTable.GetWord(707918780), 0, 0, False, Windows.Forms.DialogResult.OK)

                                Me.ProgressBar.Visible = False
                                Me.ClearStatusMessage()
                                Exit Sub

                            End If

                        End If

                    End Try
                Loop

                ' CreateSubKey opens the key under HKEY_CURRENT_USER, or creates it if it is
                ' missing. The Using blocks close both keys on every exit from the block,
                ' including the Exit Sub statements inside.
                Using rootKey As RegistryKey = Registry.CurrentUser.CreateSubKey(StringTable.GetWord(707918471))
                With rootKey

                    Using subKey As RegistryKey = .CreateSubKey(StringTable.GetWord(707918499))
                    With subKey
                        Dim NewConnection As SqlConnection = Nothing
                        Try

                            ' The registry value and _databasePath are written before the
                            ' connection is tried. If a later step fails, they still point at the
                            ' new file.
                            strMDBFileLocation = Me.SaveFileDialog.FileName

                            .SetValue(StringTable.GetWord(707918526), strMDBFileLocation)
                            _databasePath = strMDBFileLocation

                            SetStatusMessage(StringTable.GetWord(707918528))
                            Me.ProgressBar.Value = 30

                            ' The connection string is a prefix, the file path and a suffix. The
                            ' same string is later kept in _connectionString for the rest of the
                            ' form.
                            NewConnection = New SqlConnection(StringTable.GetWord(707918572) & strMDBFileLocation & StringTable.GetWord(707918367))
                            NewConnection.Open()

                            Dim DataAdapterObject As New SqlDataAdapter(StringTable.GetWord(707918421), NewConnection)
                            Dim DataSetObject As New SchemaLoadedDataSet(_backupFilePath)

                            ' Loads the settings table into a data set whose schema comes from
                            ' _backupFilePath. Its first row supplies part of the window title.
                            DataAdapterObject.Fill(DataSetObject.Tables(StringTable.GetWord(707898510)))

                            NewConnection.Close()

                            Me.ProgressBar.Value = 40

                            ' The title joins a table word, the settings value from row 0, a word,
                            ' the path without its last four characters, and a closing word. An
                            ' empty settings table makes Rows(0) throw, which lands in the Catch
                            ' below.
                            Me.Text = StringTable.GetWord(707918222) & DataSetObject.Tables(StringTable.GetWord(707898510)).Rows(0).Item(StringTable.GetWord(707898527)) & StringTable.GetWord(707918257) & Strings.Left(strMDBFileLocation, Len(strMDBFileLocation) - 4) & StringTable.GetWord(707887580)

                            _connectionString = NewConnection.ConnectionString

                            MessageDialogs.DisplayMessage( _
                                StringTable.GetWord(707918280) & _
                                System.Environment.NewLine & _
                                StringTable.GetWord(707917954), 3, 0, False, Windows.Forms.DialogResult.OK)

                            Me.ProgressBar.Value = 50

                            ' _currentKey must hold this fixed word before User_Manager is shown
                            ' and Validate is called. Afterwards it is replaced by the validated
                            ' user name.
                            _currentKey = StringTable.GetWord(707898001)

                            My.Forms.User_Manager.Mode = True
                            My.Forms.User_Manager.ShowDialog()

                            Me.ProgressBar.Value = 65

                            Me.ProgressBar.Value = 80

                            ' Validate returns the permissions record for the key. Its UserName
                            ' becomes the current key that the rest of the session uses.
                            _permissions = MessageDialogs.Validate(_currentKey)
                            _currentKey = _permissions.UserName

                            ' A non-empty Notes ends the command here. This Exit Sub also skips
                            ' the unit and password dialogs and the folder creation below.
                            If _permissions.Notes <> String.Empty Then

                                Me.Text = StringTable.GetWord(707918011)
                                Me.ClearStatusMessage()
                                Exit Sub

                            End If

                        Catch ex As Exception

                            ' Any failure from storing the path to the login lands here. The
                            ' progress bar is hidden and CreateDump is called before leaving. The
                            ' Finally still disposes the connection.
                            MessageDialogs.DisplayMessage( _
                                StringTable.GetWord(707918056), 2, 0, False, Windows.Forms.DialogResult.OK)

                            Me.ProgressBar.Visible = False
                            Me.ClearStatusMessage()
                            Me.CreateDump()
                            Exit Sub

                        Finally

                            If NewConnection IsNot Nothing Then
                                NewConnection.Dispose()
                            End If

                        End Try
                    End With
                    End Using
                End With
                End Using

                ' These are the same session markers that OnOpenDatabase sets after a successful
                ' login.
                _hasChanges = True
                _lastLoginTime = Now
                Me.Focus()

                SetStatusMessage(StringTable.GetWord(707917881))
                _configValue = StringTable.GetWord(707917913)

                ' School_Unit_Manager is shown with GetMode set. Exceptions from it and from
                ' ChangePassword are swallowed, so a failure in one dialog does not stop the
                ' remaining steps.
                My.Forms.School_Unit_Manager.GetMode = True

                Try
                    My.Forms.School_Unit_Manager.ShowDialog()

                Catch
                    ' User clicked the cmd_Cancel button on the
                    ' logon dialog.

                End Try

                Me.ProgressBar.Value = 90

                Try
                    My.Forms.ChangePassword.ShowDialog()
                Catch

                End Try
                Me.ProgressBar.Value = 100

                MessageDialogs.DisplayMessage( _
                    StringTable.GetWord(707917907), 3, 0, False, Windows.Forms.DialogResult.OK)

            End If

        End With

        ' Runs on both the accepted and the cancelled save path. The second folder is the one
        ' removed again in OnFormClosedCleanup.
        If Not My.Computer.FileSystem.DirectoryExists( _
            Me.GetDirectory & StringTable.GetWord(707887265)) Then

            My.Computer.FileSystem.CreateDirectory( _
                Me.GetDirectory & StringTable.GetWord(707887265))

        End If

        If Not My.Computer.FileSystem.DirectoryExists( _
            Me.GetDirectory & StringTable.GetWord(707896195)) Then

            My.Computer.FileSystem.CreateDirectory( _
                Me.GetDirectory & StringTable.GetWord(707896195))

        End If

        Me.ProgressBar.Value = 100

        Me.ClearStatusMessage()

        ' Reset to zero and hidden so the next command starts from an empty bar.
        Me.ProgressBar.Value = 0
        Me.ProgressBar.Visible = False

    End Sub

    ''' <summary>
    ''' Opens an existing database file. It closes children, picks the file, stores its path, reads
    ''' settings, loops on the SVConfig login, and then enables the session menu items according to
    ''' the record numbers.
    ''' </summary>
    Private Sub OnOpenDatabase( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles OpenDatabaseMenuItem.Click, OpenDatabaseButton.Click

        If CheckState() Then

            Exit Sub

        End If

        SetStatusMessage(StringTable.GetWord(707917697))

        Dim ActiveChild As Form
        ' The active child is closed again and again until none is left. A failed Close is
        ' reported, and a failed or cancelled Close ends the command.
        Do
            ActiveChild = Me.ActiveMdiChild
            If ActiveChild Is Nothing Then

                Exit Do

            End If

            Try

                Me.ActiveMdiChild.Close()

            Catch ex As Exception

                MessageDialogs.DisplayMessage( _
                    StringTable.GetWord(707918056), 3, 0, False, Windows.Forms.DialogResult.OK)

                Me.CreateDump()
                Me.ClearStatusMessage()

            End Try

            ' The test compares references. If a different child became active, the close
            ' succeeded and the loop goes on with that child.
            If Me.ActiveMdiChild Is ActiveChild Then

                Me.ClearStatusMessage()
                Exit Sub

            End If
        Loop

        Dim mstrMDBFileLocationText As String = _
          String.Empty
        Dim OpenMDBFileName As String = _
          String.Empty

        Me.OpenFileDialog.Filter = StringTable.GetWord(707919102)
        ' Cancelling leaves the children already closed and changes no stored path.
        If Not (Me.OpenFileDialog.ShowDialog(Me) = _
            Windows.Forms.DialogResult.OK) Then

            Me.ClearStatusMessage()
            Exit Sub

        End If

        If Not System.IO.File.Exists( _
            Me.OpenFileDialog.FileName) Then

            MessageDialogs.DisplayMessage( _
                StringTable.GetWord(707917728), 2, 0, False, Windows.Forms.DialogResult.OK)

            Me.ClearStatusMessage()
            Exit Sub

        End If

        SetStatusMessage(StringTable.GetWord(707917802))

        Using rootKey As RegistryKey = Registry.CurrentUser.CreateSubKey(StringTable.GetWord(707918471))
        With rootKey

            Using subKey As RegistryKey = .CreateSubKey(StringTable.GetWord(707918499))
            With subKey
                Dim NewConnection As SqlConnection = Nothing
                Try

                    Dim Response As Windows.Forms.DialogResult

                    mstrMDBFileLocationText = Me.OpenFileDialog.FileName
                    ' As in OnCreateDatabase, the registry value and _databasePath take the new
                    ' path before the connection is opened. They are not restored if a later step
                    ' fails.
                    .SetValue(StringTable.GetWord(707918526), mstrMDBFileLocationText)

                    _databasePath = mstrMDBFileLocationText

                    SetStatusMessage(StringTable.GetWord(707918528))

                    NewConnection = New SqlConnection(StringTable.GetWord(707918572) & mstrMDBFileLocationText & StringTable.GetWord(707918367))
                    NewConnection.Open()

                    Dim DataAdapterObject As New SqlDataAdapter(StringTable.GetWord(707918421), NewConnection)
                    Dim DataSetObject As New SchemaLoadedDataSet(_backupFilePath)

                    DataAdapterObject.Fill(DataSetObject.Tables(StringTable.GetWord(707898510)))

                    ' Login loop. _hasChanges is cleared on every pass. OK validates the entered
                    ' name. Cancel or any other result ends the command. The loop exits only when
                    ' the serial text matches FullName and Notes is empty.
                    Do

                        _hasChanges = False

                        Select Case _
                            My.Forms.SVConfig.ShowDialog()

                            Case Windows.Forms.DialogResult.OK

                                ' The text of txt_Password is upper-cased before validation, so
                                ' "admin" is checked as "ADMIN".
                                _permissions.UserName = UCase(My.Forms.SVConfig.txt_Password.Text)
                                _permissions = MessageDialogs.Validate(_permissions.UserName)

                            Case Else

                                Me.ClearStatusMessage()
                                Exit Sub

                        End Select

                        ' Stays in the loop when the serial differs from FullName or Notes has
                        ' text. For example, a matching serial with empty Notes exits. A matching
                        ' serial with Notes "x" shows "x" and leaves the command.
                        If Not (My.Forms.SVConfig.txt_Serial.Text <> _permissions.FullName Or _
                            _permissions.Notes <> String.Empty) Then

                            Exit Do

                        End If

                        If _permissions.Notes <> _
                            String.Empty Then

                            MessageDialogs.DisplayMessage( _
                                _permissions.Notes, 3, 0, False, Windows.Forms.DialogResult.OK)

                            _hasChanges = False

                            Me.Focus()
                            Exit Sub

                        End If

                        ' Reached only on a serial mismatch with empty Notes. A Yes answer in
                        ' Response shows SVConfig again; any other answer disposes the dialog and
                        ' ends the command.
                        MessageDialogs.DisplayMessage( _
                            StringTable.GetWord(707917811) & _
                            System.Environment.NewLine & _
                            StringTable.GetWord(707917592), 1, 0, True, Response)

                        If Response <> Windows.Forms.DialogResult.Yes Then

                            Me.ClearStatusMessage()

                            _hasChanges = False
                            Me.Focus()

                            My.Forms.SVConfig.Dispose()

                            Exit Sub

                        End If

                    Loop

                    _lastLoginTime = Now
                    _hasChanges = True

                    Me.Focus()

                    My.Forms.SVConfig.Dispose()

                    _currentKey = _permissions.UserName
                    ' Same title layout as in OnCreateDatabase. It also needs at least one
                    ' settings row.
                    Me.Text = StringTable.GetWord(707918222) & DataSetObject.Tables(StringTable.GetWord(707898510)).Rows(0).Item(StringTable.GetWord(707898527)) & StringTable.GetWord(707918257) & Strings.Left(mstrMDBFileLocationText, Len(mstrMDBFileLocationText) - 4) & StringTable.GetWord(707887580)

                    _connectionString = NewConnection.ConnectionString

                    If Not My.Computer.FileSystem.DirectoryExists( _
                        Me.GetDirectory & StringTable.GetWord(707887265)) Then

                        My.Computer.FileSystem.CreateDirectory( _
                            Me.GetDirectory & StringTable.GetWord(707887265))

                    End If

                    If Not My.Computer.FileSystem.DirectoryExists( _
                        Me.GetDirectory & StringTable.GetWord(707896195)) Then

                        My.Computer.FileSystem.CreateDirectory( _
                            Me.GetDirectory & StringTable.GetWord(707896195))

                    End If

                    ' Counter ends as the largest integer in the reference column, or 0 when there
                    ' are no rows or all values are negative. Values 3, 9 and 5 give 9. A null or
                    ' non-numeric cell makes CInt throw into the Catch.
                    Dim DataAdapterTemp As New SqlDataAdapter(StringTable.GetWord(707917611), NewConnection)
                    Dim dr As DataRow
                    Dim intRef As Integer
                    Dim Counter As Integer = 0

                    DataAdapterTemp.Fill(DataSetObject.Tables(StringTable.GetWord(707895356)))

                    For Each dr In _
                        DataSetObject.Tables(StringTable.GetWord(707917641)).Rows

                        intRef = CInt(dr.Item(StringTable.GetWord(707895641)))
                        If intRef > Counter Then

                            Counter = intRef

                        End If

                    Next

                    ' Uses the eighth settings row, so the table must have at least eight rows.
                    ' Empty value: both items are disabled. Value equal to the Label of the row
                    ' found for Counter: ending the session is enabled. Any other value: only
                    ' record-number synchronisation is enabled.
                    If (Not DataSetObject.Tables(StringTable.GetWord(707898510)).Rows(7).Item(StringTable.GetWord(707898527)) = String.Empty) Then

                        If (DataSetObject.Tables(StringTable.GetWord(707898510)).Rows(7).Item(StringTable.GetWord(707898527)) = DataSetObject.SearchTable(StringTable.GetWord(707895356), StringTable.GetWord(707895641), StringTable.GetWord(707889547), CStr(Counter)).Label) Then

                            Me.CloseAndEndSessionMenuItem.Enabled = True
                            Me.SynchronizeRecordNumbersMenuItem.Enabled = False

                        Else

                            Me.CloseAndEndSessionMenuItem.Enabled = False
                            Me.SynchronizeRecordNumbersMenuItem.Enabled = True

                        End If

                    Else

                        Me.CloseAndEndSessionMenuItem.Enabled = False
                        Me.SynchronizeRecordNumbersMenuItem.Enabled = False

                    End If

                    ' The data set is disposed and the connection closed only on success. The
                    ' Finally disposes the connection on every path.
                    DataSetObject.Dispose()
                    NewConnection.Close()

                Catch

                    ' One message covers every failure from the registry write through the menu
                    ' logic. CreateDump is called and the status is cleared.
                    MessageDialogs.DisplayMessage( _
                        StringTable.GetWord(707917657) & System.Environment.NewLine & StringTable.GetWord(707917475), 2, 0, False, Windows.Forms.DialogResult.OK)

                    Me.ClearStatusMessage()
                    CreateDump()
                    Exit Sub

                Finally

                    If NewConnection IsNot Nothing Then
                        NewConnection.Dispose()
                    End If

                End Try

            End With
            End Using

        End With
        End Using

        Me.ClearStatusMessage()

    End Sub

    Private Sub OnBlankClick2( _
        ByVal sender As Object, _
        ByVal e As EventArgs)

    End Sub

    Private Sub OnExitClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles ExitProgramButton.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The active control is cast to TextBox. An InvalidCastException, or a NullReferenceException
    ''' when no child is active, falls through to the ComboBox attempt. If that fails too, the
    ''' handler returns without touching the Paste item.
    ''' </summary>
    Private Sub OnCutClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles CutMenuItem.Click, EditCutMenuItem.Click

        Try
            Dim MTxtBx As TextBox

            MTxtBx = CType(Me.ActiveMdiChild.ActiveControl, TextBox)
            ' Clipboard.SetText throws on an empty string. So a text box with no selection also
            ' falls through to the ComboBox branch, where the cast fails and the handler exits.
            My.Computer.Clipboard.SetText(MTxtBx.SelectedText)

            Try

                ' This removes only the selected part of the text.
                MTxtBx.SelectedText = String.Empty

            Catch
            End Try

        Catch ee As Exception

            Try

                Dim MComBox As ComboBox

                MComBox = CType(Me.ActiveMdiChild.ActiveControl, ComboBox)

                My.Computer.Clipboard.SetText(MComBox.SelectedText)

                Try

                    MComBox.SelectedText = String.Empty

                Catch
                End Try

            Catch eee As Exception
                Exit Sub

            End Try
        End Try

        ' The Paste item is enabled only while the clipboard holds text.
        If My.Computer.Clipboard.GetText() <> String.Empty Then

            Me.PasteMenuItem.Enabled = True

        Else

            Me.PasteMenuItem.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Same TextBox-then-ComboBox fallback as OnCutClick, but the selection stays in place. An
    ''' empty selection likewise ends in the final Exit Sub.
    ''' </summary>
    Private Sub OnCopyClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles CopyMenuItem.Click, EditCopyMenuItem.Click

        Try

            Dim MTxtBx As TextBox
            MTxtBx = CType(Me.ActiveMdiChild.ActiveControl, TextBox)
            My.Computer.Clipboard.SetText(MTxtBx.SelectedText)

        Catch ee As Exception

            Try

                Dim MComBox As ComboBox
                MComBox = CType(Me.ActiveMdiChild.ActiveControl, ComboBox)
                My.Computer.Clipboard.SetText(MComBox.SelectedText)

            Catch eee As Exception
                Exit Sub

            End Try
        End Try

        If Not My.Computer.Clipboard.GetText() = _
            String.Empty Then

            Me.PasteMenuItem.Enabled = True

        Else

            Me.PasteMenuItem.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The first Try block only checks that the active control is a TextBox or ComboBox. The
    ''' variables are not used, and any other control type or no active child exits here.
    ''' </summary>
    Private Sub OnPasteClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles PasteMenuItem.Click, EditPasteMenuItem.Click

        Try

            Dim MTxtBx As TextBox
            MTxtBx = CType(Me.ActiveMdiChild.ActiveControl, TextBox)

        Catch ee As Exception

            Try

                Dim MComBox As ComboBox
                MComBox = CType(Me.ActiveMdiChild.ActiveControl, ComboBox)

            Catch eee As Exception
                Exit Sub

            End Try
        End Try

        If Not My.Computer.Clipboard.GetText() = String.Empty Then

            Try

                ' In a text box the pasted text is inserted at the caret; in a combo box it
                ' replaces the control's whole text.
                If TypeOf Me.ActiveMdiChild.ActiveControl Is TextBox Then
                    CType(Me.ActiveMdiChild.ActiveControl, TextBox).SelectedText = My.Computer.Clipboard.GetText()
                Else
                    Me.ActiveMdiChild.ActiveControl.Text = My.Computer.Clipboard.GetText()
                End If

            Catch ex As Exception

                MessageDialogs.DisplayMessage( _
                    StringTable.GetWord(707918056), 2, 0, False, Windows.Forms.DialogResult.OK)
                Me.CreateDump()

                Me.ClearStatusMessage()

            End Try

        End If

    End Sub

    Private Sub OnToolbarToggled( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles ToggleToolbarMenuItem.Click

        ' The toolbar's visibility follows ToggleToolbarMenuItem's check mark as it stands when
        ' the click is handled.
        Me.MainToolStrip.Visible = Me.ToggleToolbarMenuItem.Checked

    End Sub

    Private Sub OnStatusBarToggled( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles ToggleStatusBarMenuItem.Click

        ' The status strip's visibility follows ToggleStatusBarMenuItem's check mark.
        StatusStrip.Visible = _
            Me.ToggleStatusBarMenuItem.Checked

    End Sub

    Private Sub OnCascadeClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles CascadeMenuItem.Click

        ' The cascade, tile and arrange commands all hand the layout of the child windows to
        ' LayoutMdi.
        Me.LayoutMdi(MdiLayout.Cascade)

    End Sub

    Private Sub OnTileVerticalClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles TileVerticalMenuItem.Click

        Me.LayoutMdi(MdiLayout.TileVertical)

    End Sub

    Private Sub OnTileHorizontalClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles TileHorizontalMenuItem.Click

        Me.LayoutMdi(MdiLayout.TileHorizontal)

    End Sub

    Private Sub OnArrangeIconsClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles ArrangeIconsMenuItem.Click

        Me.LayoutMdi(MdiLayout.ArrangeIcons)

    End Sub

    Private Sub OnCloseAllClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles CloseAllMenuItem.Click

        Dim frmActive As Form

        ' MdiChildren returns an array, so closing forms does not change the sequence being
        ' iterated. A child that cancels its close stays open.
        For Each frmActive In Me.MdiChildren

            frmActive.Close()

        Next

    End Sub

    Private Sub OnIdleClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) Handles Me.EnabledChanged

    End Sub

    Private Sub OnFormClosedCleanup( _
        ByVal sender As Object, _
        ByVal e As FormClosedEventArgs) Handles Me.FormClosed

        Try

            ' Removes the second working folder with all its contents. Errors, such as the folder
            ' not existing, are ignored so closing always completes. The database commands create
            ' the folder again.
            My.Computer.FileSystem.DeleteDirectory( _
                Me.GetDirectory & StringTable.GetWord(707896195), _
                FileIO.DeleteDirectoryOption.DeleteAllContents)

        Catch
        End Try

    End Sub

#End Region

#End Region

End Class
