Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' AutoDual with a fixed Guid exposes this class to COM clients under this identity, so
''' changing the Guid or reordering public members changes what registered clients bind to.
''' </summary>
<ClassInterface(ClassInterfaceType.AutoDual), Guid("6515CECF-0538-44f6-89E3-207575CE1DD6")> _
Public Class BioCertAPI

    ''' <summary>
    ''' Role values are sent to the server on enrol and compared after identify, so 0 and 1 must
    ''' stay as they are.
    ''' </summary>
    Public Enum eRole As Integer
        ROLE_USER = 0
        ROLE_ADMIN = 1
    End Enum

    'BioCert error type enumeration
    Public Enum eBioCert_Error As Integer
        ''' <summary>
        ''' Values are cast straight from the COM ErrorCode and from server return values, so
        ''' each number must match those sources exactly; an unlisted code still casts and keeps
        ''' its number.
        ''' </summary>
        BioCertERROR_NONE = 0

        ' compatible with BioPad next release
        '// 0x00010 ~ 0x001F - internal errors
        BioCertERROR_INVALID_HANDLE = &H10 '// invalid handle is given.
        BioCertERROR_INVALID_POINTER = &H20 '// invalid pointer is given inside function. (need bug fix)
        BioCertERROR_INVALID_TYPE = &H30 '// invalid type is given (hand cannot be extracted with standard template type)
        BioCertERROR_FUNCTION_FAIL = &H40 '// function fail. Internal error (ex> memory overflow...)
        BioCertERROR_STRUCTTYPE_NOT_MATCHED = &H50 '// if typecasting is failed (commonly, sample pointer is for standard template but not)
        BioCertERROR_ALREADY_PROCESSED = &H60 '// The FIR already passed the Fule process function (for Extraction, Verification, Enroll)
        BioCertERROR_EXTRACTION_OPEN_FAIL = &H70 '// Extraction engine cannot loaded (internal error in extraction step)
        BioCertERROR_VERIFICATION_OPEN_FAIL = &H80 '// Extraction engine cannot loaded (internal error in verification step)
        BioCertERROR_DATA_PROCESS_FAIL = &H90 '// Extraction or verification is failed (commonly extraction)
        BioCertERROR_MUST_BE_PROCESSED_DATA = &HA0 '// Must do process(extract, verify, enroll) for process user data
        BioCertERROR_INTERNAL_CHECKSUM_FAIL = &HB0 '// If failed by checksum verification before and after data encryption
        BioCertERROR_ENCRYPTED_DATA_ERROR = &HC0 '// If fail to decrypt data when open data

        '// 0x00100 ~ 0x00FF: for factory setting
        BioCertERROR_DEVICE_OPEN_FAIL = &H101
        BioCertERROR_INIT_MAXFINGER = &H100        '// setting of enrollment or maximum  input finger count is invalid
        BioCertERROR_INIT_SAMPLESPERFINGER = &H110        '// sample count for enrollment is invalid
        BioCertERROR_INIT_ENROLLQUALITY = &H120        '// initialization value of enrollment quality is invalid
        BioCertERROR_INIT_VERIFYQUALITY = &H130        '// initialization value of verification quality is invalid
        BioCertERROR_INIT_IDENTIFYQUALITY = &H140        '// initialization value of idenfication quality is invalid
        BioCertERROR_INIT_SECURITYLEVEL = &H150        '// security level is invalid

        '// 0x01000 ~ 0x0FFF: for Device
        BioCertERROR_INVALID_DEVICE_ID = &H1010        '// Device id is given during client socket connection. This error occurs only on server side
        BioCertERROR_WRONG_DEVICE_ID = &H1020        '// Device id is given during client socket connection is wrong for current device type
        BioCertERROR_DEVICE_ALREADY_OPENED = &H1030        '// Device is already opened but server try to open again
        BioCertERROR_DEVICE_NOT_OPENED = &H1040        '// Device is not opened but server try to use it.
        BioCertERROR_DEVICE_BRIGHTNESS = &H1050        '// Sensor brightness is out of processing range
        BioCertERROR_DEVICE_CONTRAST = &H1060        '// Sensor contrast is out of processing range
        BioCertERROR_DEVICE_GAIN = &H1070        '// Sensor gain is out of processing range

        '// 0x10000~: for UI module
        BioCertERROR_USER_CANCEL = &H201
        '// 0x Finger swipe timeout
        BioCertERROR_CAPTURE_TIMEOUT = &H203

        '// 0x1000 ~ 0xFFFF: for Fingerpint search
        BioCertERROR_NOT_INIT = &H2711        '// SecuSearch module is not initialized
        ''' <summary>
        ''' Search codes sit on BioCertERROR_BASE_FPS: &amp;H2711 = 10001, &amp;H2775 = 10101,
        ''' &amp;H27D9 = 10201, &amp;H2905 = 10501.
        ''' </summary>
        BioCertERROR_MEM_OVERFLOW = &H2775        '// Memory allocation failed
        BioCertERROR_SAVE_DB = &H2776        '// Template is saved in system but not permanent space is not available
        BioCertERROR_LOAD_DB = &H2777        '// Template is not saved but the system is stupid
        BioCertERROR_INVALD_TEMPLATE = &H2778        '// Template format is invalid
        BioCertERROR_OVER_LIMIT = &H27D9        '// Template count comes over the saving capacity
        BioCertERROR_IDENTIFICATION_FAIL = &H27DA        '// 1:N seach is failed
        BioCertERROR_LICENSE_LOAD = &H2905        '// SecuSearch module is bound with license but the binary file is not exist
        BioCertERROR_LICENSE_KEY = &H2906        '// License key is invalid.
        BioCertERROR_LICENSE_EXPIRED = &H2907

        ''' <summary>
        ''' &amp;H2969 = 10601 and &amp;H296A = 10602.
        ''' </summary>
        BioCertERROR_SECUSEARCH_DLL_UNLOADED = &H2969
        BioCertERROR_SECUSEARCHAPI_DLL_UNLOADED = &H296A

        '// Server error
        BioCertERROR_ALREADY_IN_DB = &H29CD        '// already in db
        ''' <summary>
        ''' Server codes run from &amp;H29CD = 10701 (ALREADY_IN_DB) up to &amp;H29D1 = 10705.
        ''' </summary>
        BioCertERROR_NOT_IN_DB = &H29CE        '// not in db
        BioCertERROR_SERVER_TIMEOUT = &H29CF
        BioCertERROR_SERVER_NOT_CONNECTED = &H29D0
        BioCertERROR_NB_USERS_OVER_LIMIT = &H29D1

        ''' <summary>
        ''' &amp;H3A99 = 15001 = BioCertERROR_BASE_SPECIAL + 1. Identify(True) sets IS_TOPADMIN
        ''' when the identified person is not an admin, and CheckAdminValidation turns that into
        ''' ADMIN_VALIDATION.
        ''' </summary>
        BioCertERROR_ADMIN_VALIDATION = &H3A99
        BioCertERROR_IS_TOPADMIN = &H3A9A
        BioCertERROR_BIOCERT_NO_DATA = &H3A9B ' this value is used with the SYSAFIS, not biocert

    End Enum

    'user definable error offsets
    Private Const BioCertERROR_BASE_GENERAL As Integer = 0
    ''' <summary>
    ''' 4096 = &amp;H1000; the device codes &amp;H1010 to &amp;H1070 are 4112 to 4208.
    ''' </summary>
    Private Const BioCertERROR_BASE_DEVICE As Integer = 4096
    Private Const BioCertERROR_BASE_UI As Integer = 8192
    ''' <summary>
    ''' 10000 = &amp;H2710, the base of the search and server codes above.
    ''' </summary>
    Private Const BioCertERROR_BASE_FPS As Integer = 10000

    Private Const BioCertERROR_BASE_SPECIAL As Integer = 15000

    ''' <summary>
    ''' Long here is 64-bit, while the public key properties are Integer; Integer widens into it
    ''' without loss.
    ''' </summary>
    Private Structure eDbUserInfo
        Public ID As Long
        Public FIR As String
        Public FkNumeric As Long
        Public FkAlpha As String
    End Structure

    Public Enum eDeviceID As Integer
        BioCert_DEVICE_ID_NONE = 0
        ''' <summary>
        ''' Implicit values: FDP02_0 = 1, FDU01_0 = 2.
        ''' </summary>
        BioCert_DEVICE_ID_FDP02_0
        BioCert_DEVICE_ID_FDU01_0

        BioCert_DEVICE_ID_AUTO_DETECT = &HFF
    End Enum

    Public Enum eDeviceType As Integer
        DEVICE_TYPE_PARALELLE = &H1
        DEVICE_TYPE_USB = &H2

        DEVICE_TYPE_AUTO = &HFF     'Detect automatically
    End Enum

    Public Enum eSecurityLevel As Integer
        SECURITY_LEVEL_LOWEST = 1
        SECURITY_LEVEL_LOWER = 2
        SECURITY_LEVEL_LOW = 3
        SECURITY_LEVEL_BELOW_NORMAL = 4
        SECURITY_LEVEL_NORMAL = 5
        SECURITY_LEVEL_ABOVE_NORMAL = 6
        SECURITY_LEVEL_HIGH = 7
        SECURITY_LEVEL_HIGHER = 8
        SECURITY_LEVEL_HIGHEST = 9
    End Enum

    ''' <summary>
    ''' Cast straight to the COM WindowStyle in Identify, so the values must stay 0 and 1.
    ''' </summary>
    Public Enum eIdentifyDisplayModeType As Integer
        CAPTURE_DISPLAY_ON = &H0
        CAPTURE_DISPLAY_OFF = &H1
    End Enum

    ''' <summary>
    ''' Shared across every instance in the process: setting FIR, FkAlpha, FkNumeric or Role on
    ''' one instance changes them for all, and BioError reports the last operation of any
    ''' instance.
    ''' </summary>
    Friend Shared pID As Integer = 0
    Friend Shared pFIR As String = ""
    Friend Shared pAlpha As String = ""
    Friend Shared pNumeric As Integer = 0
    Friend Shared pRole As eRole
    Friend Shared pBioCert_Error As eBioCert_Error = eBioCert_Error.BioCertERROR_NONE

    Protected pPayload As Object = Nothing
    Protected pPayloadData As Object = Nothing

    Private pIdentifyDisplayMode As eIdentifyDisplayModeType = eIdentifyDisplayModeType.CAPTURE_DISPLAY_ON
    Private pSecurityLevel As eSecurityLevel = eSecurityLevel.SECURITY_LEVEL_NORMAL
    Private pDeviceID As eDeviceID = eDeviceID.BioCert_DEVICE_ID_AUTO_DETECT

    Private pValidationFromAdmin As Boolean = False

    ''' <summary>
    ''' Shared as well; each constructor overwrites them, so the most recently built instance
    ''' decides the host and port for all.
    ''' </summary>
    Friend Shared pRemoteHost As String = "127.0.0.1"
    Friend Shared pRemotePort As Integer = 10001
    Friend Shared pRemoteTimeOut As Integer = 100


    Public ReadOnly Property ID() As String
        Get
            Return CStr(pID)
        End Get
    End Property

    ''' <summary>
    ''' The stored template that Identify(False) compares the new capture against before it
    ''' reads payload data.
    ''' </summary>
    Public Property FIR() As String
        Get
            Return pFIR
        End Get
        Set(ByVal value As String)
            pFIR = value
        End Set
    End Property

    Public Property FkAlpha() As String
        Get
            Return pAlpha
        End Get
        Set(ByVal value As String)
            pAlpha = value
        End Set
    End Property

    Public Property FkNumeric() As Integer
        Get
            Return pNumeric
        End Get
        Set(ByVal value As Integer)
            pNumeric = value
        End Set
    End Property

    Public Property Role() As eRole
        Get
            Return pRole
        End Get
        Set(ByVal value As eRole)
            pRole = value
        End Set
    End Property

    Public Property Payload() As Object
        Get
            Return pPayload
        End Get
        Set(ByVal value As Object)
            pPayload = value
        End Set
    End Property

    ''' <summary>
    ''' This is the running CLR version from System.Environment, not a version of this
    ''' component.
    ''' </summary>
    Public ReadOnly Property Version() As String
        Get
            Return System.Environment.Version.ToString
        End Get
    End Property

    Private pIntDeviceIDUser As Integer
    Public Property DeviceIDUser() As Integer
        Get
            Return pIntDeviceIDUser
        End Get
        Set(ByVal Value As Integer)
            pIntDeviceIDUser = Value
        End Set
    End Property

    ''' <summary>
    ''' -1 matches no eDeviceType member; it is passed to OpenDevice as is unless DeviceTypeUser
    ''' is set first.
    ''' </summary>
    Private pDeviceTypeUser As eDeviceType = CType(-1, eDeviceType)
    Public Property DeviceTypeUser() As eDeviceType
        Get
            Return pDeviceTypeUser
        End Get
        Set(ByVal Value As eDeviceType)
            pDeviceTypeUser = Value
        End Set
    End Property

    Public Property IdentifyDisplayMode() As eIdentifyDisplayModeType
        Get
            Return pIdentifyDisplayMode
        End Get
        Set(ByVal Value As eIdentifyDisplayModeType)
            pIdentifyDisplayMode = Value
        End Set
    End Property

    Private pIntDeviceIDAdmin As Integer
    Public Property DeviceIDAdmin() As Integer
        Get
            Return pIntDeviceIDAdmin
        End Get
        Set(ByVal Value As Integer)
            pIntDeviceIDAdmin = Value
        End Set
    End Property

    Private pDeviceTypeAdmin As eDeviceType = eDeviceType.DEVICE_TYPE_AUTO
    Public Property DeviceTypeAdmin() As eDeviceType
        Get
            Return pDeviceTypeAdmin
        End Get
        Set(ByVal Value As eDeviceType)
            pDeviceTypeAdmin = Value
        End Set
    End Property

    Private objSecuBSP As New SECUBSPCOMLib.APIInterface

    ''' <summary>
    ''' Reads and writes go straight to the COM object; nothing is cached in this class.
    ''' </summary>
    Public Property CaptureTimeout() As Integer
        Get
            Return objSecuBSP.CaptureTimeout
        End Get
        Set(ByVal Value As Integer)
            objSecuBSP.CaptureTimeout = Value
        End Set
    End Property

    Public Property EnrollImageQuality() As Integer
        Get
            Return objSecuBSP.EnrollImageQuality
        End Get
        Set(ByVal Value As Integer)
            objSecuBSP.EnrollImageQuality = Value
        End Set
    End Property

    Public Property VerifyImageQuality() As Integer
        Get
            Return objSecuBSP.VerifyImageQuality
        End Get
        Set(ByVal Value As Integer)
            objSecuBSP.VerifyImageQuality = Value
        End Set
    End Property

    Public Property MaxFingersForEnroll() As Integer
        Get
            Return objSecuBSP.MaxFingersForEnroll
        End Get
        Set(ByVal Value As Integer)
            objSecuBSP.MaxFingersForEnroll = Value
        End Set
    End Property

    Public Property SecurityLevel() As eSecurityLevel
        Get
            ' A COM value outside 1 to 9 still casts, giving an unnamed eSecurityLevel.
            Return CType(objSecuBSP.SecurityLevel, eSecurityLevel)
        End Get
        Set(ByVal Value As eSecurityLevel)
            objSecuBSP.SecurityLevel = Value
        End Set
    End Property

    Public Property RemotePort() As Integer
        Get
            Return pRemotePort
        End Get
        Set(ByVal Value As Integer)
            pRemotePort = Value
        End Set
    End Property

    Public Property RemoteHost() As String
        Get
            Return pRemoteHost
        End Get
        Set(ByVal Value As String)
            pRemoteHost = Value
        End Set
    End Property

    Public Property RemoteTimeOut() As Integer
        Get
            Return pRemoteTimeOut
        End Get
        Set(ByVal Value As Integer)
            pRemoteTimeOut = Value
        End Set
    End Property

    Public Property ValidationFromAdmin() As Boolean
        Get
            Return pValidationFromAdmin
        End Get
        Set(ByVal value As Boolean)
            pValidationFromAdmin = value
        End Set
    End Property

    ''' <summary>
    ''' The last error code of any operation; successful calls set it back to BioCertERROR_NONE.
    ''' </summary>
    Public ReadOnly Property BioError() As eBioCert_Error
        Get
            Return pBioCert_Error
        End Get
    End Property

    ''' <summary>
    ''' The shorter overloads fill the missing arguments from the shared Role, FkAlpha,
    ''' FkNumeric and Payload values.
    ''' </summary>
    Public Overridable Sub Enroll()
        Try
            Enroll(pRole, pAlpha, pNumeric, pPayload)
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub 'end sub Enroll

    Public Overridable Sub Enroll(ByVal enumRole As eRole)
        Try
            Enroll(enumRole, pAlpha, pNumeric, pPayload)
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub 'end sub Enroll

    Public Overridable Sub Enroll(ByVal enumRole As eRole, ByVal strAlpha As String)
        Try
            Enroll(enumRole, strAlpha, pNumeric, pPayload)
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub 'end sub Enroll

    Public Overridable Sub Enroll(ByVal enumRole As eRole, ByVal strAlpha As String, ByVal intNumeric As Integer)
        Try
            Enroll(enumRole, strAlpha, intNumeric, pPayload)
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub 'end sub Enroll

    ''' <summary>
    ''' Order: capture and enrol on the user device, close it, optionally wait for an admin
    ''' print, then send the template and keys to the server. Nothing is stored on the server
    ''' until the admin step passes.
    ''' </summary>
    Public Overridable Sub Enroll(ByVal enumRole As eRole, ByVal strAlpha As String, ByVal intNumeric As Integer, ByVal oPayload As Object)
        Dim blnValidate As Boolean
        Dim strFir As String

        Try

            blnValidate = False

            objSecuBSP.OpenDevice(CInt(pDeviceTypeUser), 0)
            pBioCert_Error = CType(objSecuBSP.ErrorCode, eBioCert_Error)

            If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                Throw New BioCertException(pBioCert_Error)
            End If

            If (pBioCert_Error = eBioCert_Error.BioCertERROR_NONE) Then

                ' An empty payload enrols the print with no payload attached.
                If oPayload = "" Then
                    objSecuBSP.Enroll(Nothing)
                Else
                    objSecuBSP.Enroll(oPayload)
                End If

                pBioCert_Error = CType(objSecuBSP.ErrorCode, eBioCert_Error)
                objSecuBSP.CloseDevice(CInt(pDeviceTypeUser), 0)
                If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                    Throw New BioCertException(pBioCert_Error)
                End If

            End If

            If pBioCert_Error = eBioCert_Error.BioCertERROR_NONE Then
                ' The template text is read from the COM object after enrolment; this same
                ' string is what the server stores.
                strFir = objSecuBSP.FIRTextData

                If pValidationFromAdmin Then
                    ' There is no retry count; the loop ends only when an admin is identified
                    ' or when a different error is thrown, such as a cancel or timeout from
                    ' capture.
                    While Not blnValidate

                        pBioCert_Error = CheckAdminValidation()

                        If pBioCert_Error = eBioCert_Error.BioCertERROR_NONE Then
                            blnValidate = True
                        Else
                            ' A print that is identified but not an admin's comes back as
                            ' ADMIN_VALIDATION, and the admin is asked again.
                            If pBioCert_Error = eBioCert_Error.BioCertERROR_ADMIN_VALIDATION Or pBioCert_Error = eBioCert_Error.BioCertERROR_IS_TOPADMIN Then
                                Continue While
                            Else
                                Throw New BioCertException(pBioCert_Error)
                            End If
                        End If
                    End While
                Else
                    blnValidate = True
                End If

                ' CheckAdminValidation switches the capture skin, so the user skin is put back
                ' before going on.
                objSecuBSP.SetSkinResource("SBSP2_BC.dll")

                If blnValidate Then
                    ' Each server call connects and disconnects on its own; no connection is
                    ' kept between calls.
                    objBioCertServer.Connect()
                    pBioCert_Error = CType(objBioCertServer.EnrollFIR(strFir, intNumeric, strAlpha, enumRole, True), eBioCert_Error)
                    objBioCertServer.Disconnect()
                    If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                        Throw New BioCertException(pBioCert_Error)
                    End If
                End If

            Else
                If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                    Throw New BioCertException(pBioCert_Error)
                End If
            End If

        Catch ex As BioCertException
            Throw ex
        Finally
            ' Runs on every exit, including a throw from the admin loop, so the next capture
            ' never keeps the admin skin.
            objSecuBSP.SetSkinResource("SBSP2_BC.dll")
        End Try

    End Sub 'end sub Enroll

    'Checks the Administrator's fingerprint against the admin database
    Private Function CheckAdminValidation() As eBioCert_Error

        ' The admin capture uses a different skin; Enroll restores the user skin afterwards.
        objSecuBSP.SetSkinResource("SBSP2Eng2.dll")

        ' Capture and server errors are thrown out of Identify and so out of this function;
        ' only the not-admin result comes back as a value.
        Identify(True)

        If pBioCert_Error = eBioCert_Error.BioCertERROR_IS_TOPADMIN Then
            pBioCert_Error = eBioCert_Error.BioCertERROR_ADMIN_VALIDATION
            Return pBioCert_Error
        ElseIf pBioCert_Error = eBioCert_Error.BioCertERROR_NONE Then
            Return eBioCert_Error.BioCertERROR_NONE
        Else
            Return pBioCert_Error
        End If

    End Function

    Dim szFIRTextData As String = ""

    Public Overridable Sub Identify()
        Try
            Identify(False)
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub 'end sub Identify

    ''' <summary>
    ''' Captures a print and has the server identify it. With CheckTopAdmin the admin device
    ''' type is used and the result says only whether the person is an admin; otherwise the
    ''' capture is matched against FIR to read its payload.
    ''' </summary>
    Public Overridable Sub Identify(ByVal CheckTopAdmin As Boolean)
        Try
            ' Cleared first so that a failed identify leaves none of the previous person's
            ' values in the shared fields.
            pRole = eRole.ROLE_USER
            szFIRTextData = ""
            pPayloadData = VariantType.Null
            pAlpha = "BIOCERT_NO_DATA"
            pNumeric = 0
            pBioCert_Error = eBioCert_Error.BioCertERROR_NONE

            If CheckTopAdmin = True Then
                objSecuBSP.OpenDevice(CInt(pDeviceTypeAdmin), 0)
            Else
                objSecuBSP.OpenDevice(CInt(pDeviceTypeUser), 0)
            End If

            pBioCert_Error = CType(objSecuBSP.ErrorCode, eBioCert_Error)
            If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                Throw New BioCertException(pBioCert_Error)
            End If

            If (pBioCert_Error = eBioCert_Error.BioCertERROR_NONE) Then
                objSecuBSP.WindowStyle = CInt(pIdentifyDisplayMode)
                objSecuBSP.Capture()

                pBioCert_Error = CType(objSecuBSP.ErrorCode, eBioCert_Error)
                If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                    Throw New BioCertException(pBioCert_Error)
                End If
            End If

            If objSecuBSP.ErrorCode = eBioCert_Error.BioCertERROR_NONE Then

                szFIRTextData = objSecuBSP.FIRTextData

                ' The server decides who the print belongs to; IdentifyFIR returns the outcome
                ' as an error code.
                objBioCertServer.Connect()
                pBioCert_Error = CType(objBioCertServer.IdentifyFIR(szFIRTextData), eBioCert_Error)
                objBioCertServer.Disconnect()
                If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then Throw New BioCertException(pBioCert_Error)

                If pBioCert_Error = eBioCert_Error.BioCertERROR_NONE Then
                    If Not CheckTopAdmin Then
                        ' Payload data is read only when the capture matches FIR; otherwise
                        ' pPayloadData keeps the value set at the top.
                        objSecuBSP.VerifyMatch(szFIRTextData, pFIR)
                        If objSecuBSP.IsMatched Then
                            If objSecuBSP.IsPayload Then
                                pPayloadData = objSecuBSP.PayloadData
                            End If
                        End If
                    Else
                        ' pRole was reset to ROLE_USER above, so this passes only if it reads
                        ' ROLE_ADMIN after IdentifyFIR.
                        If pRole <> eRole.ROLE_ADMIN Then
                            pBioCert_Error = eBioCert_Error.BioCertERROR_IS_TOPADMIN
                        Else
                            pBioCert_Error = eBioCert_Error.BioCertERROR_NONE
                        End If
                    End If
                End If
            Else
                pBioCert_Error = CType(objSecuBSP.ErrorCode, eBioCert_Error)
                If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                    Throw New BioCertException(pBioCert_Error)
                End If
            End If

            ' The device is closed with the same type it was opened with.
            If CheckTopAdmin = True Then
                objSecuBSP.CloseDevice(CInt(pDeviceTypeAdmin), 0)
            Else
                objSecuBSP.CloseDevice(CInt(pDeviceTypeUser), 0)
            End If

        Catch ex As Exception

            If CheckTopAdmin = True Then
                objSecuBSP.CloseDevice(CInt(pDeviceTypeAdmin), 0)
            Else
                objSecuBSP.CloseDevice(CInt(pDeviceTypeUser), 0)
            End If

            ' Other failures, such as a socket error, go on as they are. For a BioCertException
            ' the caller gets a new exception built from the stored code, not the original object.
            If Not TypeOf ex Is BioCertException Then Throw
            Throw New BioCertException(pBioCert_Error)
        End Try
    End Sub 'end sub Identify

    ''' <summary>
    ''' Removes server records matching the given template; any server code other than NONE is
    ''' thrown.
    ''' </summary>
    Public Sub RemoveFIR(ByVal strFir As String)
        Try
            objBioCertServer.Connect()
            pBioCert_Error = CType(objBioCertServer.svrRemoveFIR(strFir), eBioCert_Error)
            objBioCertServer.Disconnect()
            If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                Throw New BioCertException(pBioCert_Error)
            End If
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub

    Public Sub RemoveKeyAlpha(ByVal strKey As String)
        Try
            objBioCertServer.Connect()
            pBioCert_Error = CType(objBioCertServer.svrRemoveKeyAlpha(strKey), eBioCert_Error)
            objBioCertServer.Disconnect()
            If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                Throw New BioCertException(pBioCert_Error)
            End If
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub

    Public Sub RemoveKeyNumeric(ByVal lngKey As Integer)
        Try
            objBioCertServer.Connect()
            pBioCert_Error = CType(objBioCertServer.svrRemoveKeyNumeric(lngKey), eBioCert_Error)
            objBioCertServer.Disconnect()
            If pBioCert_Error <> eBioCert_Error.BioCertERROR_NONE Then
                Throw New BioCertException(pBioCert_Error)
            End If
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub

    Private objBioCertServer As BioCertServer
    Private UserInfo As eDbUserInfo

    Public Sub New()
        MyClass.New(pRemoteHost, pRemotePort)
    End Sub

    Public Sub New(ByVal strRemoteServer As String)
        MyClass.New(strRemoteServer, pRemotePort)
    End Sub

    Public Sub New(ByVal strRemoteServer As String, ByVal intRemotePort As Integer)
        Try
            ' objSecuBSP is created by its field initializer before this body runs, so it can
            ' be used here.
            objSecuBSP.SetSkinResource("SBSP2_BC.dll")
            objBioCertServer = New BioCertServer
            ' Writes the shared fields, so this also changes the server used by existing
            ' instances.
            pRemoteHost = strRemoteServer
            pRemotePort = intRemotePort
        Catch ex As BioCertException
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The payload that Identify read from the print; VariantType.Null when it read none.
    ''' </summary>
    Public ReadOnly Property PayloadData() As Object
        Get
            Return pPayloadData
        End Get
    End Property

End Class 'end class BioCertAPI
