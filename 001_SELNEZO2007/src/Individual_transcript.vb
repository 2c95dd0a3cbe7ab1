Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlDataAdapter
''' <summary>
''' Dialog that lists student IDs from the profile data and opens the chosen student's transcript
''' inside the main window.
''' </summary>
Public Class Individual_transcript

    Private SQL_Conn As SqlConnection
    Private DataCommand As SqlClient.SqlDataAdapter
    Private DataCommand_Execute As SqlClient.SqlDataAdapter

    Private DataSet As SchemaLoadedDataSet


    Public Sub New()

        ' Fill opens and closes this connection itself when it is closed, so it is never opened
        ' here.
        SQL_Conn = New SqlConnection(CStr(My.Main2.Main_Form.ConnectionSource))

        'Initialize the data adapter

        DataCommand = New SqlClient.SqlDataAdapter(StringTable.GetString(707899157), SQL_Conn)
        DataCommand_Execute = New SqlClient.SqlDataAdapter(StringTable.GetString(707894703), SQL_Conn)

        DataSet = New SchemaLoadedDataSet(CStr(My.Main2.Main_Form.GetFilePath))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Disposing on close means each instance is shown only once.
    ''' </summary>
    Private Sub Individual_transcript_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Individual_transcript_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'get data from the student profile table and list it in the combo box

        'First populate the data set with all datas
        Me.DataCommand_Execute.Fill(DataSet.Tables(StringTable.GetString(707898647)))

        ' Add a row to fill the combobox

        Me.StudentComboBox.Items.Clear()
        Me.StudentComboBox.Sorted = True

        'Use the main form to set the status text

        My.Main2.Main_Form.SetStatusMessage(StringTable.GetString(707889167))
        ' Each profile row adds one item, so an ID held by two rows is listed twice.
        With Me.StudentComboBox.Items
            For Each R As DataRow In Me.DataSet.Tables(StringTable.GetString(707898647)).Rows
                .Add(R.Item(StringTable.GetString(707897805)))

            Next


        End With

        My.Main2.Main_Form.ClearStatusMessage()

    End Sub

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub GenerateButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GenerateButton.Click

        'When this button is clicked and the student ID is selected display the transcript


        Dim Temp As String = String.Empty
        ' The combo text is looked up in the profile table; an empty result leads to the notice
        ' below.
        Temp = Me.DataSet.GiveValue(StringTable.GetString(707898647), StringTable.GetString(707897805), StringTable.GetString(707895483), Me.StudentComboBox.Text).Label
        'Check if the student ID is null 
        If Temp <> String.Empty Then

            'First fill the dataset with the student mark details

            Me.DataCommand.Fill(Me.DataSet.Tables(StringTable.GetString(707898510)))
            If Temp <> Me.DataSet.Tables(StringTable.GetString(707898510)).Rows(1).Item(StringTable.GetString(707898527)) Then
                MessageDialogs.MessageBox(StringTable.GetString(707894402), 3, 0, False, DialogResult.OK)
            End If

            Dim Student_Transcriptt As Student_Transcript
            'Add a form and display the transcript
            Student_Transcriptt = New Student_Transcript
            ' Set before Show so the transcript opens inside the main window.
            Student_Transcriptt.MdiParent = CType(My.Main2.Main_Form, Form)

            Student_Transcriptt.StudentID = Me.StudentComboBox.Text
            Student_Transcriptt.Show()
            ' The transcript form stays open under the main window after this dialog is closed and
            ' disposed.
            Me.Close()


        Else
            MessageDialogs.MessageBox(StringTable.GetString(707894315), 3, 0, False, DialogResult.OK)
            Exit Sub

        End If
    End Sub
End Class
