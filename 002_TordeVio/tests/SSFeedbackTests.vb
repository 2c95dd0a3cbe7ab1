''' <summary>
''' Drives SSFeedback against real WinForms controls to pin down how it shows status and progress.
''' Status text goes to both a Label and a ToolStripStatusLabel, and clearing writes
''' ClearStatusMessage, which starts as "Ready". The progress tests set ProgressSettings first,
''' because ShowProgress takes its Min, Max and StepValue from there. Each test makes its own
''' SSFeedback and controls, so no state passes between tests.
''' </summary>
Public Class SSFeedbackTests

    <Fact>
    Public Sub StatusShowsAndClearsToTheBlankStatusOrTheClearMessage()
        Dim feedback As New SSFeedback
        Dim label As New Label
        Dim strip As New ToolStripStatusLabel
        feedback.ShowStatus("Saving", label)
        feedback.ShowStatus("Saving", strip)
        Assert.Equal("Saving", label.Text)
        Assert.Equal("Saving", strip.Text)
        feedback.ClearStatus(label)
        Assert.Equal("Ready", label.Text)
        ' Changing the message between two clears shows that the next ClearStatus uses the new
        ' text.
        feedback.ClearStatusMessage = "Idle"
        feedback.ClearStatus(strip)
        Assert.Equal("Idle", strip.Text)
    End Sub

    <Fact>
    Public Sub ShowProgressStepsTheBar()
        Dim feedback As New SSFeedback With {.ProgressSettings = New ProgressBarSettings With {.Min = 0, .Max = 10, .StepValue = 2}}
        Dim bar As New ProgressBar
        ' Without a value, ShowProgress steps the bar by StepValue: two calls from 0 with step 2
        ' give 0 + 2 + 2 = 4, and Max becomes the bar's Maximum.
        feedback.ShowProgress(bar)
        feedback.ShowProgress(bar)
        Assert.Equal(4, bar.Value)
        Assert.Equal(10, bar.Maximum)
    End Sub

    <Fact>
    Public Sub UnsetProgressSettingsBecomeMaxOneAndStepOne()
        Dim feedback As New SSFeedback
        Dim bar As New ToolStripProgressBar
        ' ProgressSettings is never set, so this call falls back to Max 1 and StepValue 1 and
        ' steps once, leaving the bar at 1 of 1. The last assert shows the fallback is written
        ' back into the settings.
        feedback.ShowProgress(bar)
        Assert.Equal(1, bar.Maximum)
        Assert.Equal(1, bar.Value)
        Assert.Equal(1, feedback.ProgressSettings.StepValue)
    End Sub

    <Fact>
    Public Sub ShowProgressToAValueShowsItOrMaxWhenPastMax()
        Dim feedback As New SSFeedback With {.ProgressSettings = New ProgressBarSettings With {.Max = 100}}
        Dim bar As New ProgressBar
        ' With an explicit value the bar is set rather than stepped, in Continuous style. The
        ' later 150 is past Max 100, so the bar is held at 100.
        feedback.ShowProgress(bar, 40)
        Assert.Equal(40, bar.Value)
        Assert.Equal(ProgressBarStyle.Continuous, bar.Style)
        feedback.ShowProgress(bar, 150)
        Assert.Equal(100, bar.Value)
    End Sub

    <Fact>
    Public Sub ShowProgressBelowMinShowsMin()
        Dim feedback As New SSFeedback With {.ProgressSettings = New ProgressBarSettings With {.Min = 10, .Max = 100}}
        Dim bar As New ProgressBar
        Dim strip As New ToolStripProgressBar
        ' 5 is below Min 10, so both kinds of bar are raised to 10.
        feedback.ShowProgress(bar, 5)
        feedback.ShowProgress(strip, 5)
        Assert.Equal(10, bar.Value)
        Assert.Equal(10, strip.Value)
    End Sub

    <Fact>
    Public Sub ClearProgressEmptiesAndHidesTheBar()
        Dim feedback As New SSFeedback With {.ProgressSettings = New ProgressBarSettings With {.Max = 100}}
        Dim bar As New ToolStripProgressBar
        feedback.ShowProgress(bar, 40)
        ' Clearing resets the value and sets Available to False, which hides the ToolStrip item.
        feedback.ClearProgress(bar)
        Assert.Equal(0, bar.Value)
        Assert.False(bar.Available)
    End Sub

    <Fact>
    Public Sub ClearProgressWithMinAboveZeroEmptiesToMinAndHides()
        Dim feedback As New SSFeedback With {.ProgressSettings = New ProgressBarSettings With {.Min = 10, .Max = 100}}
        Dim bar As New ProgressBar
        Dim strip As New ToolStripProgressBar
        feedback.ShowProgress(bar, 40)
        feedback.ShowProgress(strip, 40)
        ' With Min 10, clearing goes to 10 rather than 0. Available is checked only on the strip
        ' item, because a plain Control has no such property.
        feedback.ClearProgress(bar)
        feedback.ClearProgress(strip)
        Assert.Equal(10, bar.Value)
        Assert.Equal(10, strip.Value)
        Assert.False(strip.Available)
    End Sub

End Class
