' A Windows Forms test harness for the BioCert fingerprint API. Form1_Load creates the single
' BioCertAPI object that every handler then shares. Buttons enroll, identify and remove prints,
' and each writes SUCCESS or ERROR to its own status box. An auto mode runs Identify repeatedly on
' a worker thread until End is pressed. The host and port boxes are copied into the API when they
' are validated.
Option Strict Off
Option Explicit On

Imports BioCert

Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in Form1_Load, so any handler that runs before Load would find it Nothing.
    ''' </summary>
    Private objBioCert As BioCertAPI
    ''' <summary>
    ''' Shared result buffer for both GetControls overloads: each call clears and refills this same
    ''' list, so a list returned earlier changes when GetControls is called again.
    ''' </summary>
    Private al As New ArrayList

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' These two handlers have no Handles clause, so they are wired here; adding Handles as
        ' well would run them twice per click.
        AddHandler cmdVerify.Click, AddressOf cmdVerify_Click
        AddHandler Command1.Click, AddressOf Command1_Click
    End Sub

    Private Function GetControls(ByVal cc As ContainerControl) As ArrayList
        al.Clear()
        AddControls(al, cc.Controls, Nothing)
        Return al
    End Function

    Private Function GetControls(ByVal cc As ContainerControl, ByVal ccType As Type) As ArrayList
        al.Clear()
        AddControls(al, cc.Controls, ccType)
        Return al
    End Function

    ''' <summary>
    ''' Types are matched by their Name only, so a subclass of the requested type is not collected.
    ''' A matching control is added without searching its children, and a non-matching container is
    ''' searched recursively. With no type given, only direct children are added, with no recursion.
    ''' </summary>
    Private Sub AddControls(ByRef al As ArrayList, ByVal cc As Control.ControlCollection, ByVal cctype As Type)
        Dim ctl As Control
        For Each ctl In cc
            If IsNothing(cctype) Then
                al.Add(ctl)
            ElseIf ctl.GetType().Name = cctype.Name Then
                al.Add(ctl)
            ElseIf ctl.HasChildren Then
                AddControls(al, ctl.Controls, cctype)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every TextBox is emptied, including the host and port boxes, which are then reset to fixed
    ''' defaults. Setting Text does not update objBioCert; that happens only when a box's Validating
    ''' event runs.
    ''' </summary>
    Private Sub ClearAll()

        Dim myTextbox As TextBox
        For Each myTextbox In Me.GetControls(Me, GetType(TextBox))

            myTextbox.Clear()
        Next

        txtHostName.Text = "127.0.0.1"
        ' The Integer becomes text through an implicit conversion that Option Strict Off allows.
        txtHostPort.Text = 10001


    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        End
    End Sub

    Private Sub cmdModeAuto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdModeAuto.Click


        ' The two buttons are toggled as a pair. When End becomes enabled, auto mode is starting,
        ' and that Enabled flag is what ModeAuto's loop polls.
        cmdModeAuto.Enabled = (Not cmdModeAuto.Enabled)
        cmdModeAutoEnd.Enabled = (Not cmdModeAutoEnd.Enabled)

        If cmdModeAutoEnd.Enabled Then
            Dim myThread As New System.Threading.Thread(AddressOf ModeAuto)
            myThread.Start()

            ' Yields the rest of the UI thread's time slice so the worker can start.
            System.Threading.Thread.Sleep(0)
        End If

    End Sub

    Private Sub cmdModeAutoEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdModeAutoEnd.Click

        cmdModeAuto.Enabled = (Not cmdModeAuto.Enabled)
        cmdModeAutoEnd.Enabled = (Not cmdModeAutoEnd.Enabled)

        ' Disabling End makes ModeAuto stop after its current capture; the timeout of 1000 it set
        ' is replaced by 10000.
        objBioCert.CaptureTimeout = 10000

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Try

            objBioCert.ValidationFromAdmin = chkAdminValidation.Checked
            ' Role text "1" selects ROLE_ADMIN, and any other value, such as "2" or an empty box,
            ' selects ROLE_USER. A non-numeric FkNumeric fails in Convert before Enroll is called.
            objBioCert.Enroll(IIf(role1.Text = "1", BioCertAPI.eRole.ROLE_ADMIN, BioCertAPI.eRole.ROLE_USER), Fkalpha1.Text, Convert.ToInt32(FkNumeric1.Text), PayLoad1.Text)
            Text1.Text = "SUCCESS"

        Catch Excep As BioCertException
            Text1.Text = "ERROR"
            MessageBox.Show(Excep.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Excep1 As Exception
            Text1.Text = "ERROR"
            MessageBox.Show(Excep1.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdVerify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Try

            ' The elapsed time covers the whole Identify call, capture included. For example,
            ' ticks 5000 at the start and 5350 at the end show "350 ms".
            Dim intStart As Integer = Environment.TickCount
            objBioCert.IdentifyDisplayMode = IIf(chkShowCapture.Checked, BioCertAPI.eIdentifyDisplayModeType.CAPTURE_DISPLAY_ON, BioCertAPI.eIdentifyDisplayModeType.CAPTURE_DISPLAY_OFF)
            objBioCert.Identify()
            txtTime.Text = (Environment.TickCount - intStart) & " ms"
            Role2.Text = objBioCert.Role
            FkNumeric2.Text = objBioCert.FkNumeric
            FkAlpha2.Text = objBioCert.FkAlpha
            ' PayloadData holds VariantType.Null when the print has no payload.
            PayLoad2.Text = IIf(TypeOf objBioCert.PayloadData Is String, objBioCert.PayloadData, "")
            Text2.Text = "SUCCESS"

        Catch Excep As BioCertException
            Text2.Text = "ERROR"
            MessageBox.Show(Excep.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Excep1 As Exception
            Text2.Text = "ERROR"
            MessageBox.Show(Excep1.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on its own thread while End Mode auto is enabled. The short capture timeout lets it
    ''' notice the end soon; controls are changed on the form's thread.
    ''' </summary>
    Private Sub ModeAuto()

        ' This timeout stays in force after the loop ends until End is clicked.
        objBioCert.CaptureTimeout = 1000
        Do While cmdModeAutoEnd.Enabled
            Try

                objBioCert.Identify()
                ' Invoke runs the assignment on the form's thread and blocks until it is done.
                Me.Invoke(New MethodInvoker(Sub() PayLoad3.Text = IIf(TypeOf objBioCert.PayloadData Is String, objBioCert.PayloadData, "")))

            Catch Excep As BioCertException When Excep.ErrorNumber = BioCertException.eBioCert_Error.CAPTURE_TIMEOUT Or Excep.ErrorNumber = BioCertException.eBioCert_Error.ERROR_IDENTIFICATION_FAIL
            Catch Excep1 As Exception
                Me.Invoke(New MethodInvoker(Sub() PayLoad3.Text = "ERROR"))
                MessageBox.Show(Excep1.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Do
            End Try
        Loop

    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click

        Try

            ' If removal throws, ClearAll is skipped and the entered key stays visible.
            objBioCert.RemoveKeyAlpha(FkAlpha3.Text)
            ClearAll()
            Text3.Text = "SUCCESS"

        Catch Excep As BioCertException
            Text3.Text = "ERROR"
            MessageBox.Show(Excep.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Excep1 As Exception
            Text3.Text = "ERROR"
            MessageBox.Show(Excep1.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdRemoveFIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveFIR.Click

        Try

            ' The fields are cleared before capture. Identify then sets FIR to the matched record,
            ' which is the one removed.
            ClearAll()
            objBioCert.Identify()
            objBioCert.RemoveFIR(objBioCert.FIR)
            Text4.Text = "SUCCESS"

        Catch Excep As BioCertException
            Text4.Text = "ERROR"
            MessageBox.Show(Excep.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Excep1 As Exception
            Text4.Text = "ERROR"
            MessageBox.Show(Excep1.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdRemoveNum_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveNum.Click
        Try

            ' Empty text fails to parse, and values outside the Integer range overflow. Both are
            ' caught below and shown as ERROR.
            objBioCert.RemoveKeyNumeric(Convert.ToInt32(FkNumeric3.Text))
            ClearAll()
            Text5.Text = "SUCCESS"

        Catch Excep As BioCertException
            Text5.Text = "ERROR"
            MessageBox.Show(Excep.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Excep1 As Exception
            Text5.Text = "ERROR"
            MessageBox.Show(Excep1.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Version is read once, to append it to the window title.
        objBioCert = New BioCertAPI


        txtHostName.Text = objBioCert.RemoteHost
        txtHostPort.Text = objBioCert.RemotePort
        Me.Text = Me.Text + " Version:" + objBioCert.Version()

    End Sub


    Private Sub txtHostName_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtHostName.Validating
        ' Runs when the box loses focus, so a typed host reaches the API only after the user
        ' leaves the box.
        objBioCert.RemoteHost = txtHostName.Text
    End Sub

    Private Sub txtHostPort_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtHostPort.Validating
        ' The text is converted to the property's type implicitly under Option Strict Off.
        objBioCert.RemotePort = txtHostPort.Text
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Resets every text box to the defaults that ClearAll sets.
        ClearAll()
    End Sub

End Class
