' Each run starts the program, which allows one instance at a time: the runs go one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs SELNEZO2007 as a user starts it, on a fresh install: a program folder of its own (a copy of
''' this folder, where the program keeps its evaluation file and finds Terms.rtf) and a registry of
''' its own (Mono keeps the current user's registry under HOME). This assembly is the driver: run as
''' a program with a scenario's class and method, it starts SELNEZO2007's own entry point and calls
''' the scenario's step on the program's thread every tenth of a second, then prints what the
''' scenario returns.
''' </summary>
Public Module ProgramRun

    ''' <summary>A fresh install: an empty home and a copy of the program folder.</summary>
    Public Class Install
        Public ReadOnly Home As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "selnezo-" & Guid.NewGuid().ToString("N"))).FullName
        Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Home, "program")).FullName

        Public Sub New()
            For Each FileName As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
                File.Copy(FileName, Path.Combine(Folder, Path.GetFileName(FileName)))
            Next
        End Sub

        ''' <summary>Runs the scenario Type.Method in this install and returns what it printed.</summary>
        Public Function Run(ByVal Scenario As Type, ByVal Method As String) As String
            Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(Folder, "SELNEZO2007.Tests.exe") & """ " & Scenario.FullName & " " & Method) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Folder}
            Start.EnvironmentVariables("HOME") = Home
            Using Driver As Process = Process.Start(Start)
                Dim Output As String = Driver.StandardOutput.ReadToEnd()
                Assert.True(Driver.WaitForExit(60000), "the program ended")
                Assert.True(Driver.ExitCode = 0, Output)
                Return Output.Trim()
            End Using
        End Function
    End Class

    <STAThread>
    Public Function Main(ByVal Args As String()) As Integer
        Console.Write(GetType(ProgramRun).Assembly.GetType(Args(0)).GetMethod(Args(1)).Invoke(Nothing, Nothing))
        Return 0
    End Function

    ''' <summary>
    ''' Starts the program on this (the driver's main) thread and calls Act on it every tenth of a
    ''' second until the program ends.
    ''' </summary>
    Public Sub Run(ByVal Act As Action)
        QuietTicks = 0
        Accepted = False
        Using Ticker As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler Ticker.Tick, Sub() Act()
            Ticker.Start()
            GetType(Main).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        End Using
    End Sub

    ''' <summary>The open window of this type, if any.</summary>
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    Private QuietTicks As Integer

    ''' <summary>
    ''' The main window once its start is over: it has been the only open window, shown, for half a
    ''' second. Nothing before.
    ''' </summary>
    Public Function MainWindow() As Main
        Dim Window As Main = OpenForm(Of Main)()
        If Window IsNot Nothing AndAlso Window.Visible AndAlso Application.OpenForms.Count = 1 Then QuietTicks += 1 Else QuietTicks = 0
        Return If(QuietTicks >= 5, Window, Nothing)
    End Function

    Private Accepted As Boolean

    ''' <summary>On a first start: accepts the licence agreement, once. True while it is open.</summary>
    Public Function AcceptingAgreement() As Boolean
        Dim Agreement As Terms = OpenForm(Of Terms)()
        If Agreement Is Nothing Then Return False
        If Not Accepted Then Click(Agreement.AcceptButton)
        Accepted = True
        Return True
    End Function

    ''' <summary>
    ''' Clicks the button once this step is over, as a user's click comes: what it opens does not
    ''' hold up the next steps.
    ''' </summary>
    Public Sub Click(ByVal Item As Object)
        Application.OpenForms(0).BeginInvoke(New MethodInvoker(AddressOf Item.PerformClick))
    End Sub

    ''' <summary>Answers any message box the program shows with its default button.</summary>
    Public Function CloseMessageBoxes() As Boolean
        Dim Boxes As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
        For Each Box As Form In Boxes
            Box.Close()
        Next
        Return Boxes.Count > 0
    End Function

End Module
