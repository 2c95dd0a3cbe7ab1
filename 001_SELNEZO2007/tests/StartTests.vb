''' <summary>The start, with the trial and licence check, each on a fresh install.</summary>
Public Class StartTests

    ''' <summary>
    ''' Each test gets its own instance and so its own Install, which means an empty registry under
    ''' its own home and an evaluation file that does not exist yet.
    ''' </summary>
    Private ReadOnly Fresh As New Install

    ''' <summary>Runs the program, answering the agreement as Accept says; "main window" when the main window ran.</summary>
    Private Shared Function Start(ByVal Accept As Boolean) As String
        Dim Reached As Boolean = False
        Run(Sub()
                ' Message boxes are answered first, because while one is open the agreement or
                ' main window behind it cannot be clicked.
                If CloseMessageBoxes() Then Exit Sub
                Dim Agreement As Terms = OpenForm(Of Terms)()
                If Agreement IsNot Nothing Then
                    ' The click is posted rather than made at once, so a modal window it opens
                    ' does not stop this step from returning.
                    Click(If(Accept, Agreement.AcceptButton, Agreement.DeclineButton))
                    Exit Sub
                End If
                Dim Window As Main = MainWindow()
                If Window IsNot Nothing AndAlso Window.MainMenuStrip IsNot Nothing Then
                    Reached = True
                    Window.Close()
                End If
            End Sub)
        ' The result has three words. For example, a first accepted start gives "main window",
        ' then the evaluation end 90 days from today read from REGISTEREDTEXTKEY5, then "-"
        ' because REGISTEREDTEXTKEY4 is absent.
        Return If(Reached, "main window", "ended") & " " & StoredValue(Language.REGISTEREDTEXTKEY5) & " " & StoredValue(Language.REGISTEREDTEXTKEY4)
    End Function

    Public Shared Function Accepting() As String
        Return Start(True)
    End Function

    Public Shared Function Declining() As String
        Return Start(False)
    End Function

    ''' <summary>Moves the end of the evaluation to yesterday, as the days going by would.</summary>
    Public Shared Function Expiring() As String
        ' This overwrites the stored evaluation end with yesterday, encrypted the same way the
        ' program is expected to read it back, so the next start sees an expired trial.
        Registry.SetValue(Language.REGISTEREDTEXTLOCATION1, Language.REGISTEREDTEXTKEY5,
                          MessageDialogs.EncryptText(CStr(Today.AddDays(-1)), Language.DNSCENCPWD, MessageDialogs.GetUniqueMac).Key)
        Return String.Empty
    End Function

    Private Shared Function StoredValue(ByVal Name As String) As String
        Dim Stored As String = CStr(Registry.GetValue(Language.REGISTEREDTEXTLOCATION1, Name, String.Empty))
        Return If(Stored = String.Empty, "-", MessageDialogs.DecryptText(Stored, Language.DNSCPWD, String.Empty).Key)
    End Function

    <Fact>
    Public Sub FirstStartWithTheAgreementAcceptedReachesTheMainWindow()
        Assert.Equal("main window " & CStr(Today.AddDays(90)) & " -", Fresh.Run(GetType(StartTests), "Accepting"))
        ' The evaluation file must exist after the first start; the second start on the same
        ' install checks that it is accepted again.
        Assert.True(File.Exists(Fresh.Folder & Language.EVALUATION_FILE_NAME.Replace("\", "/")))
        Assert.StartsWith("main window", Fresh.Run(GetType(StartTests), "Accepting"))
    End Sub

    <Fact>
    Public Sub ADeclinedAgreementEndsTheProgram()
        Assert.Equal("ended - -", Fresh.Run(GetType(StartTests), "Declining"))
    End Sub

    <Fact>
    Public Sub AnExpiredEvaluationIsRefused()
        Fresh.Run(GetType(StartTests), "Accepting")
        Fresh.Run(GetType(StartTests), "Expiring")
        ' After expiry the program ends before its main window, and REGISTEREDTEXTKEY4 holds
        ' EVALDATENOTFOUND; the last run checks that the refusal lasts.
        Assert.Equal("ended " & CStr(Today.AddDays(-1)) & " " & Language.EVALDATENOTFOUND, Fresh.Run(GetType(StartTests), "Accepting"))
        Assert.StartsWith("ended", Fresh.Run(GetType(StartTests), "Accepting"))
    End Sub

End Class
