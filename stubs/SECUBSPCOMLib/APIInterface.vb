''' <summary>
''' Stand-in for the fingerprint reader's COM object, which is not to be had here. The sensor is a
''' text file named by the environment variable SECUBSP_SENSOR (else sensor.txt in the current
''' folder); putting a finger on the reader is appending a line with that finger's name to it.
''' A template is the finger's name and the payload, each in Base64, joined by a dot.
''' </summary>
Public Class APIInterface

    Public Property CaptureTimeout As Integer = 10000
    Public Property EnrollImageQuality As Integer
    Public Property VerifyImageQuality As Integer
    Public Property MaxFingersForEnroll As Integer
    Public Property SecurityLevel As Integer
    Public Property WindowStyle As Integer
    Public ReadOnly Property ErrorCode As Integer
    Public ReadOnly Property FIRTextData As String = ""
    Public ReadOnly Property IsMatched As Boolean
    Public ReadOnly Property IsPayload As Boolean
    Public ReadOnly Property PayloadData As Object

    Private Function SensorFile() As String
        Return If(Environment.GetEnvironmentVariable("SECUBSP_SENSOR"), "sensor.txt")
    End Function

    Private opened As Boolean

    ''' <summary>
    ''' Fails with &amp;H1030 while the reader is open, until CloseDevice.
    ''' </summary>
    Public Sub OpenDevice(ByVal deviceType As Integer, ByVal deviceId As Integer)
        _ErrorCode = If(opened, &H1030, If(IO.File.Exists(SensorFile()), 0, &H101))
        opened = opened OrElse _ErrorCode = 0
    End Sub

    Public Sub CloseDevice(ByVal deviceType As Integer, ByVal deviceId As Integer)
        opened = False
        _ErrorCode = 0
    End Sub

    Public Sub Capture()
        Enroll(Nothing)
    End Sub

    ''' <summary>
    ''' Takes the first line out of the sensor file, waiting up to CaptureTimeout milliseconds.
    ''' </summary>
    Public Sub Enroll(ByVal payload As Object)
        Dim deadline As Date = Now.AddMilliseconds(CaptureTimeout)
        Dim finger As String = Nothing
        Do
            Try
                Dim lines As New List(Of String)(IO.File.ReadAllLines(SensorFile()))
                If lines.Count > 0 Then
                    finger = lines(0)
                    lines.RemoveAt(0)
                    IO.File.WriteAllLines(SensorFile(), lines)
                End If
            Catch ex As IO.IOException
            End Try
            If finger IsNot Nothing OrElse Now >= deadline Then Exit Do
            Threading.Thread.Sleep(50)
        Loop
        If finger Is Nothing Then
            _ErrorCode = &H203
        Else
            _FIRTextData = Encode(finger) & "." & Encode(If(CStr(payload), ""))
            _ErrorCode = 0
        End If
    End Sub

    Private Function Encode(ByVal value As String) As String
        Return Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(value))
    End Function

    Public Sub VerifyMatch(ByVal fir1 As Object, ByVal fir2 As Object)
        Dim parts1() As String = CStr(fir1).Split("."c)
        Dim parts2() As String = CStr(fir2).Split("."c)
        _IsMatched = parts1(0) = parts2(0)
        _IsPayload = parts2.Length > 1 AndAlso parts2(1) <> ""
        If _IsPayload Then _PayloadData = Text.Encoding.UTF8.GetString(Convert.FromBase64String(parts2(1)))
        _ErrorCode = 0
    End Sub

    Private skinResource As String

    Public Sub SetSkinResource(ByVal name As String)
        skinResource = name
    End Sub

End Class
