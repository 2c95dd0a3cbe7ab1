Imports System.Windows.Forms

''' <summary>
''' Holds the progress settings, the style and the clear-status text shared by every call on one
''' instance. The ShowProgress overloads write normalized values back into these fields. An unset
''' style is Blocks, the enum's zero value.
''' </summary>
Public Class SSFeedback
    Private _ProgressSettings As ProgressBarSettings
    Private _ClearStatusMessage As String
    Private _ProgressBarStyle As ProgressBarStyle
    
    Public Property ProgressSettings() As ProgressBarSettings
        Get
            Return _ProgressSettings
        End Get
        Set(ByVal value As ProgressBarSettings)
            _ProgressSettings = value
        End Set
    End Property

    Public Property ClearStatusMessage() As String
        Get
            Return _ClearStatusMessage
        End Get
        Set(ByVal value As String)
            _ClearStatusMessage = value
        End Set
    End Property

    Public Property ProgressBarStyle() As ProgressBarStyle
        Get
            Return _ProgressBarStyle
        End Get
        Set(ByVal value As ProgressBarStyle)
            _ProgressBarStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Shows a message to the user
    ''' </summary>
    ''' <param name="Message">Message to show to user</param>
    ''' <param name="Title">Optional title of the message box</param>
    Public Function ShowMessage(ByVal Message As String, Optional ByVal Title As String = "") As DialogResult

        Dim RetValue As DialogResult = DialogResult.OK

        ' A Nothing title compares equal to String.Empty here, so it also takes the branch without
        ' a title and MsgBox uses its default caption.
        If Title <> String.Empty Then
            RetValue = MsgBox(Message, MsgBoxStyle.Information, Title)
        Else
            RetValue = MsgBox(Message, MsgBoxStyle.Information)
        End If

        Return RetValue

    End Function
    ''' <summary>
    ''' Same as the first overload but with caller-chosen buttons and icon. The result comes back
    ''' boxed as Object and must be cast to compare.
    ''' </summary>
    Public Function ShowMessage(ByVal Message As String, ByVal Buttons As MsgBoxStyle, Optional ByVal Title As String = "") As Object

        Dim RetValue As DialogResult = DialogResult.OK

        If Title <> String.Empty Then
            RetValue = MsgBox(Message, Buttons, Title)
        Else
            RetValue = MsgBox(Message, Buttons)
        End If

        Return RetValue

    End Function

    ''' <summary>
    ''' Shows a status in the given toolstripstatus label
    ''' </summary>
    ''' <param name="Message">string message to show</param>
    ''' <param name="TargetObject">The object passed as reference that will show the status</param>
    Public Sub ShowStatus(ByVal Message As String, ByRef TargetObject As ToolStripStatusLabel)

        TargetObject.Text = Message

    End Sub

    ''' <summary>
    ''' Shows a status in the given label
    ''' </summary>
    ''' <param name="Message">string message to show</param>
    ''' <param name="TargetObject">The object passed as reference that will show the status</param>
    Public Sub ShowStatus(ByVal Message As String, ByRef TargetObject As Label)

        TargetObject.Text = Message

    End Sub

    ''' <summary>
    ''' Clears the status of the given toolstip status label
    ''' </summary>
    ''' <param name="TargetObject">The object passed as reference that will be cleared</param>
    Public Sub ClearStatus(ByRef TargetObject As ToolStripStatusLabel)

        ' VB compares Nothing as equal to String.Empty, so an unset ClearStatusMessage also falls
        ' back to the resource text.
        If Me._ClearStatusMessage = String.Empty Then
            TargetObject.Text = My.Resources.Feedback_BlankStatus
        Else
            TargetObject.Text = Me._ClearStatusMessage
        End If

    End Sub

    ''' <summary>
    ''' Clears the status of the given label
    ''' </summary>
    ''' <param name="TargetObject">The object passed as reference that will be cleared</param>
    Public Sub ClearStatus(ByRef TargetObject As Label)

        ' VB compares Nothing as equal to String.Empty, so an unset ClearStatusMessage also falls
        ' back to the resource text.
        If Me._ClearStatusMessage = String.Empty Then
            TargetObject.Text = My.Resources.Feedback_BlankStatus
        Else
            TargetObject.Text = Me._ClearStatusMessage
        End If

    End Sub

    ''' <summary>
    ''' Shows a progress step of a progress bar
    ''' </summary>
    ''' <param name="TargetObject">The progress objeect passed as reference</param>
    Public Sub ShowProgress(ByRef TargetObject As ProgressBar)

        ' A zero Max is raised to 1 and written back into the stored settings, so every later call
        ' also sees 1.
        If Me._ProgressSettings.Max = 0 Then
            Me._ProgressSettings.Max = 1
        End If

        ' A zero Step would make PerformStep add nothing. It is replaced by 1 and kept in the
        ' settings.
        If Me._ProgressSettings.StepValue = 0 Then
            Me._ProgressSettings.StepValue = 1
        End If

        With TargetObject
            .Minimum = Me._ProgressSettings.Min
            .Maximum = Me._ProgressSettings.Max
            .Step = Me._ProgressSettings.StepValue
            .Style = Me._ProgressBarStyle
        End With
        TargetObject.Show()

        ' PerformStep adds Step to the bar's current Value, capped at Maximum. Each call therefore
        ' advances one step from wherever the bar already is. Marquee bars have no value to
        ' advance.
        If Me._ProgressBarStyle <> ProgressBarStyle.Marquee Then
            TargetObject.PerformStep()
        End If

    End Sub

    ''' <summary>
    ''' Shows a progress step of a progress bar
    ''' </summary>
    ''' <param name="TargetObject">The progress objeect passed as reference</param>
    Public Sub ShowProgress(ByRef TargetObject As ToolStripProgressBar)

        If Me._ProgressSettings.Max = 0 Then
            Me._ProgressSettings.Max = 1
        End If

        If Me._ProgressSettings.StepValue = 0 Then
            Me._ProgressSettings.StepValue = 1
        End If

        With TargetObject
            .Minimum = Me._ProgressSettings.Min
            .Maximum = Me._ProgressSettings.Max
            .Step = Me._ProgressSettings.StepValue
            .Style = Me._ProgressBarStyle
        End With
        TargetObject.Visible = True

        If Me._ProgressBarStyle <> ProgressBarStyle.Marquee Then
            TargetObject.PerformStep()
        End If

    End Sub

    ''' <summary>
    ''' Shows a progress step of a progress bar
    ''' </summary>
    ''' <param name="TargetObject">The progress objeect passed as reference</param>
    ''' <param name="CurrentValue">Sets a current value for the progress bar to show progress to. 
    ''' If the value exceeds the progress total, it will default to total value.</param>
    Public Sub ShowProgress(ByRef TargetObject As ProgressBar, ByVal CurrentValue As Integer)

        ' A Blocks style is changed to Continuous in the stored field, not just for this call, so
        ' later ShowProgress calls without a value also draw Continuous. Marquee is left as it is.
        If Me._ProgressBarStyle = ProgressBarStyle.Blocks Then
            Me._ProgressBarStyle = ProgressBarStyle.Continuous
        End If

        If Me._ProgressSettings.Max = 0 Then
            Me._ProgressSettings.Max = 1
        End If

        If Me._ProgressSettings.StepValue = 0 Then
            Me._ProgressSettings.StepValue = 1
        End If

        With TargetObject
            .Minimum = Me._ProgressSettings.Min
            .Maximum = Me._ProgressSettings.Max
            .Step = Me._ProgressSettings.StepValue
            .Style = Me._ProgressBarStyle
        End With
        TargetObject.Show()

        ' When setting the Value Property, don't
        ' just set it to CurrentValue.  It will
        ' throw an exception if set out of range
        Try
            ' A value above Max falls back to Max and one below Min falls back to Min. With Min 0
            ' and Max 100, 150 shows 100 and -5 shows 0.
            TargetObject.Value = CurrentValue
        Catch
            If CurrentValue < TargetObject.Minimum Then
                TargetObject.Value = TargetObject.Minimum
            Else
                TargetObject.Value = Me._ProgressSettings.Max
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows a progress step of a progress bar
    ''' </summary>
    ''' <param name="TargetObject">The progress objeect passed as reference</param>
    ''' <param name="CurrentValue">Sets a current value for the progress bar to show progress to. 
    ''' If the value exceeds the progress total, it will default to total value.</param>
    Public Sub ShowProgress(ByRef TargetObject As ToolStripProgressBar, ByVal CurrentValue As Integer)

        If Me._ProgressBarStyle = ProgressBarStyle.Blocks Then
            Me._ProgressBarStyle = ProgressBarStyle.Continuous
        End If

        If Me._ProgressSettings.Max = 0 Then
            Me._ProgressSettings.Max = 1
        End If

        If Me._ProgressSettings.StepValue = 0 Then
            Me._ProgressSettings.StepValue = 1
        End If

        With TargetObject
            .Minimum = Me._ProgressSettings.Min
            .Maximum = Me._ProgressSettings.Max
            .Step = Me._ProgressSettings.StepValue
            .Style = Me._ProgressBarStyle
        End With
        TargetObject.Visible = True

        ' When setting the Value Property, don't
        ' just set it to CurrentValue.  It will
        ' throw an exception if set out of range
        Try
            TargetObject.Value = CurrentValue
        Catch
            If CurrentValue < TargetObject.Minimum Then
                TargetObject.Value = TargetObject.Minimum
            Else
                TargetObject.Value = Me._ProgressSettings.Max
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clears the progress for a progress bar target
    ''' </summary>
    ''' <param name="TargetObject">The Progress bar object passed as reference</param>
    Public Sub ClearProgress(ByRef TargetObject As ProgressBar)

        ' The value is reset to the bar's Minimum, which always lies within its Minimum and
        ' Maximum.
        TargetObject.Value = TargetObject.Minimum
        TargetObject.Hide()

    End Sub

    ''' <summary>
    ''' Clears the progress for a progress bar target
    ''' </summary>
    ''' <param name="TargetObject">The Progress bar object passed as reference</param>
    Public Sub ClearProgress(ByRef TargetObject As ToolStripProgressBar)

        ' The value is reset to the bar's Minimum, which always lies within its Minimum and
        ' Maximum.
        TargetObject.Value = TargetObject.Minimum
        TargetObject.Visible = False

    End Sub

End Class
