''' <summary>
''' Each test runs the sample form with its own BioCertAPI against a server stand-in of its own on
''' a free loopback port, with a sensor file of its own.
''' </summary>
Public Class BioCertTests

    Private ReadOnly sensor As String = IO.Path.GetTempFileName()
    Private ReadOnly form As New Form1
    Private ReadOnly api As BioCertAPI

    Public Sub New()
        Environment.SetEnvironmentVariable("SECUBSP_SENSOR", sensor)
        ' The port comes from StartServer, so each test talks to a record store of its own that
        ' starts empty.
        api = New BioCertAPI("127.0.0.1", StartServer())
        form.Show()
        ' A message box from a failed job is closed after a while, so that its test fails.
        Dim closer As New Timer With {.Interval = 3000, .Enabled = True}
        ' ToArray takes a snapshot first, because closing forms while enumerating
        ' Application.OpenForms would change the collection being walked.
        AddHandler closer.Tick, Sub() Array.ForEach(Application.OpenForms.OfType(Of Form).Where(Function(box) TypeOf box IsNot Form1).ToArray(), Sub(box) box.Close())
    End Sub

    Private Shared Function StartServer() As Integer
        ' Port 0 lets the system pick a free port, and the constructor has already started the
        ' listener, so the port can be read before Serve runs.
        Dim server As New BioCertServerStandIn.Server(0)
        ' Serve never returns, so it runs on a background thread, which does not keep the test
        ' process alive once the tests end.
        Dim serving As New Threading.Thread(AddressOf server.Serve) With {.IsBackground = True}
        serving.Start()
        Return CType(server.Listener.LocalEndpoint, IPEndPoint).Port
    End Function

    Private Sub Touch(ParamArray fingers() As String)
        ' Each finger becomes one line, in order. Touch("newbie", "clerk", "boss") therefore gives
        ' three captures in that order.
        IO.File.AppendAllLines(sensor, fingers)
    End Sub

    ''' <summary>
    ''' The finger name doubles as FkAlpha, and the payload is "pay-" plus the name. Enrol("ann", 1)
    ''' stores FkAlpha "ann", FkNumeric 1 and payload "pay-ann".
    ''' </summary>
    Private Sub Enrol(ByVal finger As String, ByVal numeric As Integer)
        Touch(finger)
        api.Enroll(BioCertAPI.eRole.ROLE_USER, finger, numeric, "pay-" & finger)
    End Sub

    ''' <summary>
    ''' Returns the error number of the BioCertException that the action must throw; no throw or
    ''' another exception type fails the test.
    ''' </summary>
    Private Function Fails(ByVal action As Action) As BioCertException.eBioCert_Error
        Return Assert.Throws(Of BioCertException)(action).ErrorNumber
    End Function

    Private Sub AssertGone(ByVal finger As String)
        Touch(finger)
        Assert.Equal(BioCertException.eBioCert_Error.ERROR_IDENTIFICATION_FAIL, Fails(AddressOf api.Identify))
    End Sub

    ''' <summary>
    ''' DoEvents lets timers and click handlers run while waiting. The loop ends at the deadline or
    ''' once until returns True, and until is checked before the first pump.
    ''' </summary>
    Private Sub PumpFor(ByVal milliseconds As Integer, Optional ByVal until As Func(Of Boolean) = Nothing)
        Dim deadline As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < deadline AndAlso (until Is Nothing OrElse Not until())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Sub FillEnroll(ByVal role As String, ByVal numeric As String, ByVal alpha As String, ByVal payload As String)
        form.role1.Text = role
        form.FkNumeric1.Text = numeric
        form.Fkalpha1.Text = alpha
        form.PayLoad1.Text = payload
    End Sub

    <Fact> Public Sub EnrollStoresTheRecord()
        ' With validation off, the single print touched below is enough to enrol. The alpha "anné"
        ' fits in one byte a character under the server's ISO-8859-1 coding.
        form.chkAdminValidation.Checked = False
        FillEnroll("1", "12", "anné", "p1")
        Touch("ann")
        form.Command1.PerformClick()
        Assert.Equal("SUCCESS", form.Text1.Text)
        Touch("ann")
        api.Identify()
        Assert.Equal("anné", api.FkAlpha)
        Assert.Equal(12, api.FkNumeric)
        ' The test expects role text "1" to read back as ROLE_ADMIN.
        Assert.Equal(BioCertAPI.eRole.ROLE_ADMIN, api.Role)
        Assert.Equal("p1", api.PayloadData)
    End Sub

    <Fact> Public Sub EnrollWithAdminValidationWaitsForAnAdminPrint()
        Touch("boss")
        api.Enroll(BioCertAPI.eRole.ROLE_ADMIN, "boss", 1)
        Enrol("clerk", 2)

        ' No admin print: the capture times out and nothing is stored.
        api.ValidationFromAdmin = True
        ' A 300 ms timeout keeps the wait for a missing admin print short.
        api.CaptureTimeout = 300
        ' newbie's print is taken for the enrolment and clerk's for the validation, so the next
        ' capture finds the sensor empty.
        Touch("newbie", "clerk")
        Assert.Equal(BioCertException.eBioCert_Error.CAPTURE_TIMEOUT, Fails(Sub() api.Enroll(BioCertAPI.eRole.ROLE_USER, "newbie", 3)))
        AssertGone("newbie")

        ' The clerk's print is refused and asked for again; the admin's lets the enrolment through.
        form.chkAdminValidation.Checked = True
        FillEnroll("0", "3", "newbie", "")
        Touch("newbie", "clerk", "boss")
        form.Command1.PerformClick()
        Assert.Equal("SUCCESS", form.Text1.Text)
        ' All three prints must have been consumed: the enrolment, the refused clerk and the
        ' accepting boss.
        Assert.Empty(IO.File.ReadAllLines(sensor))
        Touch("newbie")
        api.Identify()
        Assert.Equal("newbie", api.FkAlpha)
    End Sub

    <Fact> Public Sub VerifyShowsTheIdentifiedPerson()
        Touch("ann")
        api.Enroll(BioCertAPI.eRole.ROLE_ADMIN, "ann", 7, "hello world")
        Touch("ann")
        form.cmdVerify.PerformClick()
        Assert.Equal("SUCCESS", form.Text2.Text)
        ' The elapsed time must be shown as digits followed by " ms".
        Assert.Matches("^\d+ ms$", form.txtTime.Text)
        Assert.Equal("1", form.Role2.Text)
        Assert.Equal("7", form.FkNumeric2.Text)
        Assert.Equal("ann", form.FkAlpha2.Text)
        Assert.Equal("hello world", form.PayLoad2.Text)
    End Sub

    <Fact> Public Sub ModeAutoShowsPayloadsUntilEnded()
        Enrol("ann", 1)
        Touch("ann")
        form.cmdModeAuto.PerformClick()
        ' Waits up to 5 s for auto mode to identify ann and fill PayLoad3.
        PumpFor(5000, Function() form.PayLoad3.Text <> "")
        Assert.Equal("pay-ann", form.PayLoad3.Text)

        form.cmdModeAutoEnd.PerformClick()
        PumpFor(1500)
        Touch("ann")
        PumpFor(1500)
        ' The print touched after ending auto mode must still lie unread, so no capture is running
        ' any more.
        Assert.Equal({"ann"}, IO.File.ReadAllLines(sensor))
    End Sub

    <Fact> Public Sub RemoveAlphaRemovesTheRecord()
        Enrol("ann", 1)
        form.FkAlpha3.Text = "ann"
        form.cmdRemove.PerformClick()
        Assert.Equal("SUCCESS", form.Text3.Text)
        AssertGone("ann")
    End Sub

    <Fact> Public Sub RemoveNumericRemovesTheRecord()
        ' 40000 lies above 32767, the largest 16-bit signed value, so the numeric key must survive
        ' whole.
        Enrol("ann", 40000)
        form.FkNumeric3.Text = "40000"
        form.cmdRemoveNum.PerformClick()
        Assert.Equal("SUCCESS", form.Text5.Text)
        AssertGone("ann")
    End Sub

    <Fact> Public Sub RemoveFIRRemovesThePrintOnTheSensor()
        Enrol("ann", 1)
        Enrol("bob", 2)
        ' RemoveFIR finds the record by the print on the sensor, so only ann's record goes and
        ' bob's stays.
        Touch("ann")
        form.cmdRemoveFIR.PerformClick()
        Assert.Equal("SUCCESS", form.Text4.Text)
        AssertGone("ann")
        Touch("bob")
        api.Identify()
        Assert.Equal("bob", api.FkAlpha)
    End Sub

    <Fact> Public Sub ServerSettingsPointTheNextCallAtTheTypedPort()
        Dim firstPort As Integer = api.RemotePort
        form.txtHostPort.Text = CStr(StartServer())
        ' ValidateChildren runs the port box's validation, which is expected to point the API at
        ' the newly started server.
        form.ValidateChildren()
        form.chkAdminValidation.Checked = False
        FillEnroll("0", "5", "ann", "")
        Touch("ann")
        form.Command1.PerformClick()
        Assert.Equal("SUCCESS", form.Text1.Text)
        api.RemotePort = firstPort
        ' Back on the first server ann must be unknown, which shows the enrolment went to the
        ' second server.
        AssertGone("ann")
    End Sub

    <Fact> Public Sub ClearAllEmptiesEveryBoxButHostAndPort()
        FillEnroll("1", "5", "ann", "p")
        form.txtHostName.Text = "localhost"
        form.txtHostPort.Text = "1"
        form.PayLoad3.Text = "x"
        form.FkNumeric3.Text = "9"
        form.Button2.PerformClick()
        For Each box As TextBox In {form.role1, form.FkNumeric1, form.Fkalpha1, form.PayLoad1, form.PayLoad3, form.FkNumeric3}
            Assert.Equal("", box.Text)
        Next
        ' Host and port are reset to their defaults, not emptied.
        Assert.Equal("127.0.0.1", form.txtHostName.Text)
        Assert.Equal("10001", form.txtHostPort.Text)
    End Sub

    <Fact> Public Sub ErrorsComeBackAsTheirCodes()
        Enrol("ann", 1)
        Touch("ann")
        ' "again" is a new alpha key, but the server matches EnrollFIR by print, and ann's print
        ' matches ann's record.
        Assert.Equal(BioCertException.eBioCert_Error.ERROR_ALREADY_IN_DB, Fails(Sub() api.Enroll(BioCertAPI.eRole.ROLE_USER, "again", 2)))
        ' RemoveKeyAlpha compares only FkAlpha, and no record has "nobody".
        Assert.Equal(BioCertException.eBioCert_Error.ERROR_NOT_IN_DB, Fails(Sub() api.RemoveKeyAlpha("nobody")))
        AssertGone("nobody")
        api.CaptureTimeout = 200
        ' The sensor is now empty, so both captures run out the 200 ms timeout.
        Assert.Equal(BioCertException.eBioCert_Error.CAPTURE_TIMEOUT, Fails(Sub() api.Enroll(BioCertAPI.eRole.ROLE_USER, "bob", 2)))
        Assert.Equal(BioCertException.eBioCert_Error.CAPTURE_TIMEOUT, Fails(AddressOf api.Identify))
        IO.File.Delete(sensor)
        Assert.Equal(BioCertException.eBioCert_Error.DEVICE_OPEN_FAIL, Fails(AddressOf api.Identify))
    End Sub

    <Fact> Public Sub EmptyFieldsComeBackEmpty()
        Touch("ann", "ann")
        ' Runs off the UI thread with a 5 s limit, so a hang fails the test instead of blocking
        ' it.
        Assert.True(Task.Run(Sub()
                                 api.Enroll(BioCertAPI.eRole.ROLE_USER, "", 3, "")
                                 api.Identify()
                             End Sub).Wait(5000))
        Assert.Equal("", api.FkAlpha)
        Assert.Equal(3, api.FkNumeric)
    End Sub

    <Fact> Public Sub FailedIdentifyClearsThePreviousPerson()
        Touch("ann")
        api.Enroll(BioCertAPI.eRole.ROLE_ADMIN, "ann", 7, "hello")
        Touch("ann")
        api.Identify()
        Assert.Equal("hello", api.PayloadData)
        AssertGone("nobody")
        ' After a failed identify, the previous person's fields must read as these defaults.
        Assert.Equal("BIOCERT_NO_DATA", api.FkAlpha)
        Assert.Equal(0, api.FkNumeric)
        Assert.Equal(BioCertAPI.eRole.ROLE_USER, api.Role)
        Assert.False(TypeOf api.PayloadData Is String)
    End Sub

    <Fact> Public Sub ServerFailuresFailTheCall()
        Dim serverPort As Integer = api.RemotePort
        Dim closed As New Sockets.TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        ' The listener was started only to get a free port and is then stopped, so connecting to
        ' that port is refused.
        api.RemotePort = CType(closed.LocalEndpoint, IPEndPoint).Port
        closed.Stop()
        Touch("ann", "ann")
        Assert.ThrowsAny(Of Sockets.SocketException)(Sub() api.Enroll(BioCertAPI.eRole.ROLE_USER, "ann", 1))
        Assert.ThrowsAny(Of Sockets.SocketException)(AddressOf api.Identify)
        ' The reader was closed again, so the next call goes through.
        api.RemotePort = serverPort
        AssertGone("ann")

        ' A server that closes its side of the connection after the status reply.
        Dim closing As New Sockets.TcpListener(IPAddress.Loopback, 0)
        closing.Start()
        api.RemotePort = CType(closing.LocalEndpoint, IPEndPoint).Port
        Task.Run(Sub()
                     Using peer As Sockets.Socket = closing.AcceptSocket()
                         peer.Receive(New Byte(1023) {})
                         ' The peer answers "0" as a success status and then closes its sending
                         ' side, so the field requests that follow get nothing back.
                         peer.Send(Text.Encoding.ASCII.GetBytes("0"))
                         peer.Shutdown(Sockets.SocketShutdown.Send)
                         ' Drains requests until the client closes, so the client's sends are not
                         ' refused first.
                         Do While peer.Receive(New Byte(1023) {}) > 0
                         Loop
                     End Using
                 End Sub)
        Touch("ann")
        Dim identify As Task = Task.Run(Sub() api.Identify())
        ' Task.Wait wraps the failure in an AggregateException, and the test expects an
        ' InvalidCastException inside it.
        Assert.IsType(Of InvalidCastException)(Assert.Throws(Of AggregateException)(Sub() identify.Wait(5000)).InnerException)
    End Sub

End Class
