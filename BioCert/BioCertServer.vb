Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' AutoDual exposes a vtable to COM clients, so reordering or removing public members breaks
''' clients bound to the old layout.
''' </summary>
<ClassInterface(ClassInterfaceType.AutoDual)> Public Class BioCertServer
    ''' <summary>
    ''' There is one socket per instance and replies are read from it in order, so calls on one
    ''' instance must not overlap.
    ''' </summary>
    Dim tcpS As Socket
    Public Function EnrollFIR(ByVal strFIR As String, ByVal intNumeric As Long, ByVal strAlpha As String, ByVal oRole As BioCertAPI.eRole, ByVal bMyEnable As Boolean) As Integer
        Try
            ' Fields are joined by Chr(254), so no field may contain that character. Example:
            ' strFIR "abc", 42, "X", a role of value 1 and True send "EnrollFIR", "abc", "42",
            ' "X", "1", "-1". The result is the server's status code, 0 for ERROR_NONE.
            EnrollFIR = CInt(Val(SendToServer("EnrollFIR" & Chr(254) & strFIR & Chr(254) & intNumeric & Chr(254) & strAlpha & Chr(254) & CInt(oRole) & Chr(254) & IIf(bMyEnable, -1, 0))))
        Catch MyError As Exception
            Throw MyError
        End Try
    End Function

    Public Function IdentifyFIR(ByVal strFIR As String) As Integer
        Try
            IdentifyFIR = CInt(Val(SendToServer("IdentifyFIR" & Chr(254) & strFIR)))
        Catch MyError As Exception
            Throw MyError
        End Try
    End Function


    Public Function svrRemoveFIR(ByVal strFIR As String) As Integer
        Try
            svrRemoveFIR = CInt(Val(SendToServer("RemoveFIR" & Chr(254) & strFIR)))
        Catch MyError As Exception
            Throw MyError
        End Try
    End Function

    Public Function svrRemoveKeyAlpha(ByVal strKey As String) As Integer
        Try
            svrRemoveKeyAlpha = CInt(Val(SendToServer("RemoveKeyAlpha" & Chr(254) & strKey)))
        Catch MyError As Exception
            Throw MyError
        End Try
    End Function

    Public Function svrRemoveKeyNumeric(ByVal lngKey As Long) As Integer
        Try
            svrRemoveKeyNumeric = CInt(Val(SendToServer("RemoveKeyNumeric" & Chr(254) & lngKey)))
        Catch MyError As Exception
            Throw MyError
        End Try
    End Function



    Public Sub Connect()
        Try
            tcpS = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            If tcpS.Connected = False Then
                Dim ipAdd As IPAddress
                Dim iphostentry As IPHostEntry
                ' A host that is not an IP address is looked up in DNS.
                If IPAddress.TryParse(BioCertAPI.pRemoteHost, ipAdd) = False Then
                    iphostentry = Dns.Resolve(BioCertAPI.pRemoteHost)
                    ' Only the first resolved address is tried. The socket is IPv4, so that
                    ' address must be IPv4.
                    ipAdd = iphostentry.AddressList(0)
                End If
                Dim remoteEP As New IPEndPoint(ipAdd, BioCertAPI.pRemotePort)
                tcpS.Connect(remoteEP)
            Else
                Throw New Exception("Already Connected")
            End If
        Catch MyError As Exception
            tcpS.Close()
            Throw MyError
        End Try
    End Sub

    ''' <summary>
    ''' Shutdown stops traffic and Close frees tcpS. Connect makes a new socket.
    ''' </summary>
    Public Sub Disconnect()
        Try
            '1 hace que se permitan envios pero no recibo
            '2 no me mandan ni yo tampoco
            tcpS.Shutdown(SocketShutdown.Both)
            tcpS.Close()
        Catch MyError As Exception
            Throw MyError
        End Try
    End Sub

    Private Function SendToServer(ByVal strValue As String) As String
        Try
            ' This buffer holds 256 bytes. The status reply is taken from a single Receive and
            ' must fit in it.
            Dim bReceivedBytes(255) As [Byte]
            Dim strReceived As String = ""
            If tcpS.Connected Then
                Dim aByteSend As [Byte]() = ConvertStringToByteArray(strValue)
                tcpS.Send(aByteSend, aByteSend.Length, System.Net.Sockets.SocketFlags.None)
                Dim intBytes As Integer = tcpS.Receive(bReceivedBytes, bReceivedBytes.Length, SocketFlags.None)
                strReceived = System.Text.Encoding.ASCII.GetString(bReceivedBytes, 0, intBytes)
                ' The five fields are fetched only on ERROR_NONE. Each is its own request and
                ' reply on the same socket, so they run strictly one after another, after the
                ' status reply.
                If CDbl(strReceived) = BioCertAPI.eBioCert_Error.BioCertERROR_NONE Then
                    BioCertAPI.pID = CInt(Val(GetValue(tcpS, "ID" & Chr(254))))
                    BioCertAPI.pFIR = GetValue(tcpS, "FIR" & Chr(254))
                    BioCertAPI.pAlpha = GetValue(tcpS, "FkAlpha" & Chr(254))
                    ' CInt throws on an empty or non-numeric value, and that closes the socket. ID
                    ' above uses Val and becomes 0 instead.
                    BioCertAPI.pNumeric = CInt(GetValue(tcpS, "FkNumeric" & Chr(254)))
                    BioCertAPI.pBioCert_Error = CType(CInt(strReceived), BioCertAPI.eBioCert_Error)
                    ' Any failure while reading the role, socket errors included, is swallowed and
                    ' the role falls back to ROLE_USER.
                    Try
                        BioCertAPI.pRole = CType(CInt(GetValue(tcpS, "Role" & Chr(254))), BioCertAPI.eRole)
                    Catch
                        BioCertAPI.pRole = BioCertAPI.eRole.ROLE_USER
                    End Try
                End If
                Return strReceived
            Else
                Throw New ApplicationException("Not Connected")
            End If
        Catch MyError As Exception
            ' Any failure, including a reply that is not a number, closes the socket. Later calls
            ' then throw "Not Connected" until Connect is called again.
            tcpS.Close()
            Throw MyError
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing when not connected, since nothing else is assigned on that path.
    ''' </summary>
    Private Function GetValue(ByVal tcpConn As Socket, ByVal strToSend As String) As String
        Try
            Dim bReceivedBytes(1024) As [Byte]
            Dim strReceived As String = ""
            If tcpConn.Connected Then
                Dim aByteSend As [Byte]() = ConvertStringToByteArray(strToSend)
                tcpS.Send(aByteSend, 0, aByteSend.Length, SocketFlags.None)
                ' Waits up to RemoteTimeOut milliseconds for the reply, since an empty value comes as
                ' no bytes at all, then reads at most what has arrived, capped at the 1025-byte buffer.
                ' Each byte is one character, as ConvertStringToByteArray sends them.
                Dim intBytes As Integer = 0
                If tcpS.Poll(BioCertAPI.pRemoteTimeOut * 1000, SelectMode.SelectRead) Then
                    intBytes = tcpS.Receive(bReceivedBytes, 0, Math.Min(tcpS.Available, bReceivedBytes.Length), SocketFlags.None)
                End If
                ' use polling. A readable socket with nothing to read was closed by the server.
                Do While tcpS.Poll(100, SelectMode.SelectRead) = True AndAlso tcpS.Available > 0
                    strReceived += System.Text.Encoding.GetEncoding("iso-8859-1").GetString(bReceivedBytes, 0, intBytes)
                    intBytes = tcpS.Receive(bReceivedBytes, 0, Math.Min(tcpS.Available, bReceivedBytes.Length), SocketFlags.None)
                Loop
                strReceived += System.Text.Encoding.GetEncoding("iso-8859-1").GetString(bReceivedBytes, 0, intBytes)
                Return strReceived
            End If
        Catch MyError As Exception
            Throw MyError
        End Try
    End Function

    ''' <summary>
    ''' Keeps only the low byte of each UTF-16 character, so characters above Chr(255) lose their
    ''' high byte. Example: "ID" &amp; Chr(254) becomes 49 00 44 00 FE 00, then 49 44 FE. An empty
    ''' string throws, because element 0 is always read.
    ''' </summary>
    Function ConvertStringToByteArray(ByVal stringToConvert As String) As Byte()
        Try
            'This function will take the passed string to convert
            'into a byte array.
            Dim bytearrayOutputByteArray() As Byte
            'Use an intermidiate encoding variable to convert the
            'string value into the byte array of unicode byte values
            Dim bytearrayEncodingByteArray() As Byte = _
                New System.Text.UnicodeEncoding().GetBytes( _
                stringToConvert)


            'Because we are reading 2 bytes of data (a unicode value)
            'at a time with double byte characters, we really only want
            'to put every other value from the bytearrayEncodingByteArray
            'into our return array bytearrayOutputByteArray.
            Dim intByteCounter As Long
            ReDim bytearrayOutputByteArray(0)
            'Also, since we only want every other value, each time we put
            'an encoding byte into the output byte, we add an additional
            'redim preserve to the ouput string array to expand the length
            'of the final string.
            bytearrayOutputByteArray(UBound(bytearrayOutputByteArray)) = _
                bytearrayEncodingByteArray(0)
            ' Steps over the high bytes. For a one-character string Length is 2 and the loop does
            ' not run.
            For intByteCounter = 2 To bytearrayEncodingByteArray.Length - 2 Step 2
                ReDim Preserve bytearrayOutputByteArray( _
                    UBound(bytearrayOutputByteArray) + 1)
                bytearrayOutputByteArray(UBound(bytearrayOutputByteArray)) = _
                    bytearrayEncodingByteArray(intByteCounter)
            Next intByteCounter

            'Return the byte array of ascii values
            ConvertStringToByteArray = bytearrayOutputByteArray
        Catch MyError As Exception
            Throw MyError
        End Try
    End Function
End Class

''' BioCert Exception
<ClassInterface(ClassInterfaceType.AutoDual), Guid("F5CC0C21-67EB-46c0-ABE7-8135FD2216A4")> _
Public Class BioCertException
    Inherits ApplicationException

    '''BioCert Error
    Public Enum eBioCert_Error
        ''' <summary>
        ''' Values must stay distinct, because New names the exception with GetName and a shared
        ''' value would make the name ambiguous.
        ''' </summary>
        ERROR_NONE = &H0                                    ' No Error
        INVALID_HANDLE = &H10                                  ' invalid handle
        INVALID_POINTER = &H20                                  ' invalid pointer
        INVALID_TYPE = &H30                                  ' invalid type
        FUNCTION_FAIL = &H40                                  ' BioCert Function call fail
        STRUCTTYPE_NOT_MATCHED = &H50                                  ' BioCert Structure Type does not matched(Key)
        ALREADY_PROCESSED = &H60                                  ' BioCert Already processed
        EXTRACTION_OPEN_FAIL = &H70                                  ' BioCert Function call fail
        VERIFICATION_OPEN_FAIL = &H80                                  ' BioCert Function call fail
        DATA_PROCESS_FAIL = &H90                                  ' BioCert Function call fail
        MUST_BE_PROCESSED_DATA = &HA0                                  ' BioCert Data must be processed data
        INTERNAL_CHECKSUM_FAIL = &HB0                                  ' BioCert found error on its own data 
        ENCRYPTED_DATA_ERROR = &HC0

        DEVICE_OPEN_FAIL = &H101                     ' <-- Start of Special error
        MAXFINGER = &H100              ' out of boundary
        SAMPLESPERFINGER = &H110              ' out of boundary
        ENROLLQUALITY = &H120              ' out of boundary
        VERIFYQUALITY = &H130              ' out of boundary
        IDENTIFYQUALITY = &H140              ' out of boundary
        SECURITYLEVEL = &H150              ' out of boundary

        INVALID_DEVICE_ID = &H1010                  ' Invalid Device Type ID
        WRONG_DEVICE_ID = &H1020                  ' Wrong Device Type ID
        DEVICE_ALREADY_OPENED = &H1030                  ' Device is already open
        DEVICE_NOT_OPENED = &H1040                  ' Device is not open
        DEVICE_BRIGHTNESS = &H1050                  ' device brightness
        DEVICE_CONTRAST = &H1060                  ' device contrast
        DEVICE_GAIN = &H1070                  ' device gain
        USER_CANCEL = &H201                  ' user cancelled capture
        CAPTURE_TIMEOUT = &H203                  ' Capture timeout

        ERROR_NOT_INIT = &H2711                ' Error-Not init
        ERROR_MEM_OVERFLOW = &H2775                ' Error-Maximum capacity. Not allow to enroll more
        ERROR_SAVE_DB = &H2776                ' Error-Save Database File
        ERROR_LOAD_DB = &H2777                ' Error-Load Database File
        ERROR_INVALD_TEMPLATE = &H2778                ' Error-Invalid Template
        ERROR_OVER_LIMIT = &H27D9                ' Error-Over Limit. Not allow to enroll more
        ERROR_IDENTIFICATION_FAIL = &H27DA                ' Identification Fail

        ERROR_LICENSE_LOAD = &H2905                ' Error-Cannot load license file
        ERROR_LICENSE_KEY = &H2906                ' Error-wrong license key
        ERROR_LICENSE_EXPIRED = &H2907                ' Error-expired


        ERROR_SECUSEARCH_DLL_UNLOADED = &H2969                ' Error-cannot load SECUSEARCH.dll
        ERROR_SECUSEARCHAPI_DLL_UNLOADED = &H296A                ' Error-cannot load SECUSEARCHAPI.dll
        ERROR_ALREADY_IN_DB = &H29CD                ' Error-Already in DB
        ERROR_NOT_IN_DB = &H29CE                ' Error-Not in DB
        ERROR_NO_VALUE_SENT = &H2BE                 'Error-No value sent
        ERROR_SERVER_TIMEOUT = 10703                 'No answer from the Server
        ERROR_SERVER_NOT_CONNECTED = 10704                 'Server Not connected
        ERROR_NB_USERS_OVER_LIMIT = 10705                 'Maximum number of users allowed

        ERROR_ADMIN_VALIDATION = 15001                  'the user did not pass the ans
        ERROR_IS_TOPADMIN = 15002                  'the user is trying to enroll a topadmin
        ERROR_BIOCERT_NO_DATA = 15003
    End Enum

    ' Class Constants - BioCert
    Private Const BioCertERROR_BASE_GENERAL = &H0         ' General error code base
    Private Const BioCertERROR_BASE_DEVICE = &H1000      ' Device error code base
    Private Const BioCertERROR_BASE_UI = &H2000      ' UI and camera error code base
    ''' <summary>
    ''' &amp;H2710 is 10000, and ERROR_NOT_INIT (&amp;H2711) is this base plus 1.
    ''' </summary>
    Private Const BioCertERROR_BASE_FPS = &H2710      ' Fingerprint Collector error code base
    ''' <summary>
    ''' &amp;H3A98 is 15000, and ERROR_ADMIN_VALIDATION (15001) is this base plus 1.
    ''' </summary>
    Private Const BioCertERROR_BASE_SPECIAL = &H3A98    ' BioCert additional error code base

    Private pErrorNumber As eBioCert_Error = eBioCert_Error.ERROR_NONE

    Public ReadOnly Property ErrorNumber() As eBioCert_Error
        Get
            Return pErrorNumber
        End Get
    End Property

    Public Sub New(ByVal intErrorNumber As Integer)
        ' If the number matches no member, GetName returns Nothing and only ErrorNumber carries
        ' the code.
        MyBase.New([Enum].GetName(GetType(eBioCert_Error), intErrorNumber))
        pErrorNumber = CType(intErrorNumber, eBioCert_Error)
    End Sub
End Class
