''' <summary>
''' Stand-in for the BioCert server, which is not to be had here: it keeps its records in memory
''' and answers BioCert.BioCertServer on 127.0.0.1, one connection at a time. A request is its
''' fields joined by Chr(254), one byte a character; the answer to a command is its status code,
''' and after a 0 each field request gets that field of the record that the command concerned.
''' </summary>
Public Class Server

    Private Class Record
        Public ID, FIR, FkAlpha, FkNumeric, Role As String
    End Class

    Private ReadOnly records As New List(Of Record)
    Private ReadOnly matcher As New SECUBSPCOMLib.APIInterface
    Private ReadOnly bytesAsChars As Text.Encoding = Text.Encoding.GetEncoding("iso-8859-1")
    Private lastID As Integer = 0
    Public ReadOnly Listener As TcpListener

    Public Shared Sub Main(ByVal args() As String)
        Dim stub As New Server(If(args.Length > 0, CInt(args(0)), 10001))
        Console.WriteLine("BioCert server stand-in listening on " & stub.Listener.LocalEndpoint.ToString())
        stub.Serve()
    End Sub

    Public Sub New(ByVal port As Integer)
        Listener = New TcpListener(IPAddress.Loopback, port)
        Listener.Start()
    End Sub

    Public Sub Serve()
        Dim buffer(65535) As Byte
        Do
            Using client As Socket = Listener.AcceptSocket()
                Dim current As Record = Nothing
                Try
                    Dim count As Integer = client.Receive(buffer)
                    Do While count > 0
                        Dim answer As String = Reply(bytesAsChars.GetString(buffer, 0, count).Split(ChrW(254)), current)
                        client.Send(bytesAsChars.GetBytes(answer))
                        count = client.Receive(buffer)
                    Loop
                Catch ex As SocketException
                End Try
            End Using
        Loop
    End Sub

    Private Function Reply(ByVal fields() As String, ByRef current As Record) As String
        Select Case fields(0)
            Case "ID" : Return current.ID
            Case "FIR" : Return current.FIR
            Case "FkAlpha" : Return current.FkAlpha
            Case "FkNumeric" : Return current.FkNumeric
            Case "Role" : Return current.Role
        End Select

        Dim found As List(Of Record) = records.FindAll(Function(r) Matches(fields(0), fields(1), r))
        Select Case fields(0)
            Case "EnrollFIR"
                If found.Count > 0 Then Return CStr(CInt(BioCertAPI.eBioCert_Error.BioCertERROR_ALREADY_IN_DB))
                lastID += 1
                current = New Record With {.ID = CStr(lastID), .FIR = fields(1), .FkNumeric = fields(2), .FkAlpha = fields(3), .Role = fields(4)}
                records.Add(current)
            Case "IdentifyFIR"
                If found.Count = 0 Then Return CStr(CInt(BioCertAPI.eBioCert_Error.BioCertERROR_IDENTIFICATION_FAIL))
                current = found(0)
            Case Else ' RemoveFIR, RemoveKeyAlpha, RemoveKeyNumeric
                If found.Count = 0 Then Return CStr(CInt(BioCertAPI.eBioCert_Error.BioCertERROR_NOT_IN_DB))
                records.RemoveAll(AddressOf found.Contains)
                current = found(0)
        End Select
        Return CStr(CInt(BioCertAPI.eBioCert_Error.BioCertERROR_NONE))
    End Function

    Private Function Matches(ByVal command As String, ByVal key As String, ByVal r As Record) As Boolean
        Select Case command
            Case "RemoveKeyAlpha" : Return r.FkAlpha = key
            Case "RemoveKeyNumeric" : Return r.FkNumeric = key
        End Select
        matcher.VerifyMatch(r.FIR, key)
        Return matcher.IsMatched
    End Function

End Class
