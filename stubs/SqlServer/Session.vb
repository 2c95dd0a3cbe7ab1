' Stand-in for Microsoft SQL Server, which can't run here. It speaks just the TDS that Mono's SqlClient
' sends for SSData (TordeVio) and hands the SQL to SQLite (Mono.Data.Sqlite), one file per database.
' This file: one client connection: prelogin, login, SQL batches, sp_executesql RPCs, transaction requests.
Imports System.Net.Sockets
Imports System.Threading

Public Class Session
    Private ReadOnly client As TcpClient
    Private stream As NetworkStream
    Private engine As SqliteEngine
    Private transactionId As Long
    Private Shared lastTransactionId As Long

    Public Sub New(ByVal client As TcpClient)
        Me.client = client
    End Sub

    Public Sub Run()
        Try
            stream = client.GetStream()
            Do
                Dim msg As TdsMessage = ReadMessage(stream)
                If msg Is Nothing Then Exit Do
                ' Status 0x08: a pooled connection is being reused; drop what the last user left open.
                If (msg.Status And &H8) <> 0 AndAlso engine IsNot Nothing AndAlso transactionId <> 0 Then
                    engine.Rollback()
                    transactionId = 0
                End If
                Dim w As New TdsWriter
                Select Case msg.Type
                    Case &H12 : Prelogin(w)
                    Case &H10
                        If Not Login(msg.Data, w) Then
                            SendMessage(stream, w.ToArray())
                            Exit Do
                        End If
                    Case &H1 : Batch(msg.Data, w)
                    Case &H3 : Rpc(msg.Data, w)
                    Case &HE : TransactionRequest(msg.Data, w)
                    Case &H6 : w.Done(&H20, 0) ' attention: acknowledged (replies are always complete already)
                    Case Else
                        w.ErrorToken(50000, 16, "The SQL Server stand-in does not take TDS messages of type 0x" & msg.Type.ToString("X2") & ".")
                        w.Done(&H2, 0)
                End Select
                SendMessage(stream, w.ToArray())
            Loop
        Catch ex As IOException
            ' client went away
        Catch ex As Exception
            Console.Error.WriteLine("session ended: " & ex.ToString())
        Finally
            If engine IsNot Nothing Then engine.Close()
            client.Close()
        End Try
    End Sub

    Private Sub Prelogin(ByVal w As TdsWriter)
        ' VERSION, ENCRYPTION (02 = not supported, so no TLS), INSTOPT, THREADID, MARS, terminator.
        w.Raw(New Byte() {&H0, &H0, &H1A, &H0, &H6,
                          &H1, &H0, &H20, &H0, &H1,
                          &H2, &H0, &H21, &H0, &H1,
                          &H3, &H0, &H22, &H0, &H0,
                          &H4, &H0, &H22, &H0, &H1,
                          &HFF,
                          &HB, &H0, &HB, &HB8, &H0, &H0,
                          &H2,
                          &H0,
                          &H0})
    End Sub

    Private Function Login(ByVal d As Byte(), ByVal w As TdsWriter) As Boolean
        Dim user As String = LoginField(d, 40)
        Dim pwBytes As Byte() = LoginBytes(d, 44)
        For i As Integer = 0 To pwBytes.Length - 1
            Dim b As Integer = pwBytes(i) Xor &HA5
            pwBytes(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim password As String = Encoding.Unicode.GetString(pwBytes)
        Dim database As String = LoginField(d, 68)
        If database = "" Then database = "master"

        ' Credentials are checked only when Program.FixedUser is set; otherwise any user name and
        ' password log in, unlike SQL Server, which authenticates every login.
        If Program.FixedUser IsNot Nothing AndAlso (user <> Program.FixedUser OrElse password <> Program.FixedPassword) Then
            w.ErrorToken(18456, 14, "Login failed for user '" & user & "'.")
            w.Done(&H2, 0)
            Return False
        End If
        Try
            ' A database name with no file behind it opens a new empty SQLite file, since
            ' Mono.Data.Sqlite creates missing files by default, where SQL Server refuses the
            ' login with error 4060.
            engine = New SqliteEngine(Path.Combine(Program.DataDir, database & ".db"))
        Catch ex As Exception
            w.ErrorToken(4060, 11, "Cannot open database """ & database & """ requested by the login. " & ex.Message)
            w.Done(&H2, 0)
            Return False
        End Try
        w.EnvChange(1, database, "master")
        w.EnvChangeBytes(7, TdsWriter.Collation, New Byte() {})
        w.LoginAck()
        w.EnvChange(4, "4096", "4096")
        w.Done(0, 0)
        Return True
    End Function

    Private Function LoginBytes(ByVal d As Byte(), ByVal at As Integer) As Byte()
        Dim off As Integer = BitConverter.ToUInt16(d, at)
        Dim chars As Integer = BitConverter.ToUInt16(d, at + 2)
        Dim b(chars * 2 - 1) As Byte
        Array.Copy(d, off, b, 0, chars * 2)
        Return b
    End Function

    Private Function LoginField(ByVal d As Byte(), ByVal at As Integer) As String
        Return Encoding.Unicode.GetString(LoginBytes(d, at))
    End Function

    Private Sub Batch(ByVal d As Byte(), ByVal w As TdsWriter)
        Dim r As New TdsReader(d)
        r.SkipAllHeaders()
        Dim sql As String = r.Ucs2((d.Length - r.Pos) \ 2)
        engine.Execute(sql, Nothing, w)
    End Sub

    Private Sub Rpc(ByVal d As Byte(), ByVal w As TdsWriter)
        Dim sql As String = Nothing
        Dim params As New List(Of KeyValuePair(Of String, Object))
        Try
            Dim r As New TdsReader(d)
            r.SkipAllHeaders()
            Dim nameLen As Integer = r.U16()
            If nameLen <> &HFFFF Then
                Throw New NotSupportedException("The SQL Server stand-in runs no stored procedures (" & r.Ucs2(nameLen) & ").")
            End If
            Dim procId As Integer = r.U16()
            If procId <> 10 Then Throw New NotSupportedException("The SQL Server stand-in only takes sp_executesql (procedure id " & procId & ").")
            r.U16() ' option flags
            Dim index As Integer = 0
            While Not r.AtEnd
                Dim name As String = r.BVarchar()
                r.U8() ' status
                Dim sqlType As String = Nothing
                Dim value As Object = r.ParamValue(sqlType)
                If index = 0 Then
                    sql = CStr(value)
                ElseIf index > 1 Then
                    params.Add(New KeyValuePair(Of String, Object)(name, value))
                End If
                index += 1
            End While
        Catch ex As Exception
            w.ErrorToken(50000, 16, ex.Message)
            w.Done(&H2, 0)
            Return
        End Try
        engine.Execute(sql, params, w)
    End Sub

    Private Sub TransactionRequest(ByVal d As Byte(), ByVal w As TdsWriter)
        Dim r As New TdsReader(d)
        r.SkipAllHeaders()
        ' The begin request's isolation level and transaction name are never read, and only begin,
        ' commit and rollback are taken, while SQL Server also handles save points and
        ' distributed-transaction requests.
        Dim requestType As Integer = r.U16()
        Try
            Select Case requestType
                Case 5 ' begin
                    engine.Begin()
                    transactionId = Interlocked.Increment(lastTransactionId)
                    w.EnvChangeBytes(8, BitConverter.GetBytes(transactionId), New Byte() {})
                Case 7, 8 ' commit, rollback
                    If requestType = 7 Then engine.Commit() Else engine.Rollback()
                    w.EnvChangeBytes(If(requestType = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(transactionId))
                    transactionId = 0
                Case Else
                    Throw New NotSupportedException("The SQL Server stand-in does not take transaction request " & requestType & ".")
            End Select
            w.Done(0, 0)
        Catch ex As Exception
            w.ErrorToken(50000, 16, ex.Message)
            w.Done(&H2, 0)
        End Try
    End Sub

End Class
