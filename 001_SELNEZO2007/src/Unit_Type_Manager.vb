Imports System.Data.SqlClient

''' <summary>
''' Lets the unit types of Stbl_Unit_Types, ordered by Hierarchy, be edited in a grid and saved. On
''' load the adapter is handed to Main.GetAdaptorCommands before the fill; Save first ends the
''' grid's edit so the current cell reaches the table, then Update writes the row changes, showing
''' any database error in a message box.
''' </summary>
Public Class Unit_Type_Manager

    Private Con As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
    Private Adapter As New SqlDataAdapter(Sql_SchoolUnits_Select_Parent, Con)
    Private UnitTypes As New DataTable

    Private Sub Unit_Type_Manager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        My.Forms.Main.GetAdaptorCommands(Adapter)
        Adapter.Fill(UnitTypes)
        Grid.DataSource = UnitTypes
    End Sub

    ''' <summary>
    ''' Writes the added, changed and deleted unit types back to the database.
    ''' </summary>
    Private Sub Btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save.Click
        Grid.EndEdit()
        Try
            Adapter.Update(UnitTypes)
        Catch ex As Exception
            MessageDialogs.ShowMessage(ex.Message, 3, 0, False, DialogResult.OK)
        End Try
    End Sub

End Class
