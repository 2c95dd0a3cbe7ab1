' Stand-in for Microsoft SQL Server, which can't run here. It speaks just the TDS that Mono's SqlClient
' sends for SSData (TordeVio) and hands the SQL to SQLite (Mono.Data.Sqlite), one file per database.
' This file: the entry point. Usage: mono SqlServerStandIn.exe PORT DATADIR [USER PASSWORD]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Program

    Public DataDir As String
    ' When both are set, LOGIN7 must carry them; otherwise any user and password are accepted.
    Public FixedUser As String
    Public FixedPassword As String

    Public Function Main(ByVal args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: mono SqlServerStandIn.exe PORT DATADIR [USER PASSWORD]")
            Return 2
        End If
        Dim port As Integer = Integer.Parse(args(0))
        DataDir = Path.GetFullPath(args(1))
        Directory.CreateDirectory(DataDir)
        If args.Length >= 4 Then
            FixedUser = args(2)
            FixedPassword = args(3)
        End If

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", data in " & DataDir)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New Session(client)
            Dim t As New Thread(AddressOf session.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Function

End Module
