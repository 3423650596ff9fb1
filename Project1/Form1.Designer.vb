Option Strict Off
Option Explicit On
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.txtHostName = New System.Windows.Forms.TextBox
        Me.txtHostPort = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdRemoveNum = New System.Windows.Forms.Button
        Me.FkNumeric3 = New System.Windows.Forms.TextBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.FkAlpha3 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.cmdRemoveFIR = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Line7 = New System.Windows.Forms.Label
        Me.Line10 = New System.Windows.Forms.Label
        Me.Line12 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cmdModeAutoEnd = New System.Windows.Forms.Button
        Me.chkShowCapture = New System.Windows.Forms.CheckBox
        Me.PayLoad3 = New System.Windows.Forms.TextBox
        Me.cmdModeAuto = New System.Windows.Forms.Button
        Me.cmdVerify = New System.Windows.Forms.Button
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Role2 = New System.Windows.Forms.TextBox
        Me.FkNumeric2 = New System.Windows.Forms.TextBox
        Me.FkAlpha2 = New System.Windows.Forms.TextBox
        Me.PayLoad2 = New System.Windows.Forms.TextBox
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.Line16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Line4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.role1 = New System.Windows.Forms.TextBox
        Me.FkNumeric1 = New System.Windows.Forms.TextBox
        Me.Fkalpha1 = New System.Windows.Forms.TextBox
        Me.chkAdminValidation = New System.Windows.Forms.CheckBox
        Me.PayLoad1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtHostName)
        Me.Frame4.Controls.Add(Me.txtHostPort)
        Me.Frame4.Controls.Add(Me.Label19)
        Me.Frame4.Controls.Add(Me.Label18)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(4, 12)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(153, 84)
        Me.Frame4.TabIndex = 47
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Server"
        '
        'txtHostName
        '
        Me.txtHostName.AcceptsReturn = True
        Me.txtHostName.AutoSize = False
        Me.txtHostName.BackColor = System.Drawing.SystemColors.Window
        Me.txtHostName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHostName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHostName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHostName.Location = New System.Drawing.Point(72, 8)
        Me.txtHostName.MaxLength = 0
        Me.txtHostName.Name = "txtHostName"
        Me.txtHostName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHostName.Size = New System.Drawing.Size(73, 25)
        Me.txtHostName.TabIndex = 49
        Me.txtHostName.Text = ""
        '
        'txtHostPort
        '
        Me.txtHostPort.AcceptsReturn = True
        Me.txtHostPort.AutoSize = False
        Me.txtHostPort.BackColor = System.Drawing.SystemColors.Window
        Me.txtHostPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHostPort.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHostPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHostPort.Location = New System.Drawing.Point(76, 44)
        Me.txtHostPort.MaxLength = 0
        Me.txtHostPort.Name = "txtHostPort"
        Me.txtHostPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHostPort.Size = New System.Drawing.Size(69, 25)
        Me.txtHostPort.TabIndex = 48
        Me.txtHostPort.Text = ""
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(65, 17)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "Remote IP:"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(8, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(72, 17)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Remote Port:"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(520, 528)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(69, 32)
        Me.cmdClose.TabIndex = 24
        Me.cmdClose.Text = "Close"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdRemoveNum)
        Me.Frame3.Controls.Add(Me.FkNumeric3)
        Me.Frame3.Controls.Add(Me.Text5)
        Me.Frame3.Controls.Add(Me.cmdRemove)
        Me.Frame3.Controls.Add(Me.FkAlpha3)
        Me.Frame3.Controls.Add(Me.Text3)
        Me.Frame3.Controls.Add(Me.Text4)
        Me.Frame3.Controls.Add(Me.cmdRemoveFIR)
        Me.Frame3.Controls.Add(Me.Label16)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Line7)
        Me.Frame3.Controls.Add(Me.Line10)
        Me.Frame3.Controls.Add(Me.Line12)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 332)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(585, 189)
        Me.Frame3.TabIndex = 38
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Remove Fingerprint"
        '
        'cmdRemoveNum
        '
        Me.cmdRemoveNum.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveNum.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveNum.Location = New System.Drawing.Point(256, 76)
        Me.cmdRemoveNum.Name = "cmdRemoveNum"
        Me.cmdRemoveNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveNum.Size = New System.Drawing.Size(89, 41)
        Me.cmdRemoveNum.TabIndex = 20
        Me.cmdRemoveNum.Text = "Remove Numeric"
        '
        'FkNumeric3
        '
        Me.FkNumeric3.AcceptsReturn = True
        Me.FkNumeric3.AutoSize = False
        Me.FkNumeric3.BackColor = System.Drawing.SystemColors.Window
        Me.FkNumeric3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FkNumeric3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FkNumeric3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FkNumeric3.Location = New System.Drawing.Point(364, 76)
        Me.FkNumeric3.MaxLength = 0
        Me.FkNumeric3.Name = "FkNumeric3"
        Me.FkNumeric3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FkNumeric3.Size = New System.Drawing.Size(61, 37)
        Me.FkNumeric3.TabIndex = 21
        Me.FkNumeric3.Text = ""
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.AutoSize = False
        Me.Text5.BackColor = System.Drawing.SystemColors.Window
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5.Location = New System.Drawing.Point(108, 72)
        Me.Text5.MaxLength = 0
        Me.Text5.Name = "Text5"
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.Size = New System.Drawing.Size(61, 37)
        Me.Text5.TabIndex = 19
        Me.Text5.Text = ""
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(256, 20)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(89, 41)
        Me.cmdRemove.TabIndex = 17
        Me.cmdRemove.Text = "Remove Alpha"
        '
        'FkAlpha3
        '
        Me.FkAlpha3.AcceptsReturn = True
        Me.FkAlpha3.AutoSize = False
        Me.FkAlpha3.BackColor = System.Drawing.SystemColors.Window
        Me.FkAlpha3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FkAlpha3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FkAlpha3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FkAlpha3.Location = New System.Drawing.Point(364, 20)
        Me.FkAlpha3.MaxLength = 0
        Me.FkAlpha3.Name = "FkAlpha3"
        Me.FkAlpha3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FkAlpha3.Size = New System.Drawing.Size(61, 37)
        Me.FkAlpha3.TabIndex = 18
        Me.FkAlpha3.Text = ""
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.AutoSize = False
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(108, 16)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(61, 37)
        Me.Text3.TabIndex = 16
        Me.Text3.Text = ""
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.AutoSize = False
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(108, 128)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(61, 37)
        Me.Text4.TabIndex = 22
        Me.Text4.Text = ""
        '
        'cmdRemoveFIR
        '
        Me.cmdRemoveFIR.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveFIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveFIR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveFIR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveFIR.Location = New System.Drawing.Point(256, 132)
        Me.cmdRemoveFIR.Name = "cmdRemoveFIR"
        Me.cmdRemoveFIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveFIR.Size = New System.Drawing.Size(89, 41)
        Me.cmdRemoveFIR.TabIndex = 23
        Me.cmdRemoveFIR.Text = "Remove FIR"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(432, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(65, 17)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "FkNumeric"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(432, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(65, 17)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "FkAlpha"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(40, 140)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(65, 17)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Result"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(40, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(65, 17)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Result"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(40, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(65, 17)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Result"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line7
        '
        Me.Line7.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line7.Location = New System.Drawing.Point(196, 92)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(36, 1)
        Me.Line7.TabIndex = 47
        '
        'Line10
        '
        Me.Line10.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line10.Location = New System.Drawing.Point(200, 36)
        Me.Line10.Name = "Line10"
        Me.Line10.Size = New System.Drawing.Size(36, 1)
        Me.Line10.TabIndex = 50
        '
        'Line12
        '
        Me.Line12.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line12.Location = New System.Drawing.Point(196, 148)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(36, 1)
        Me.Line12.TabIndex = 51
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdModeAutoEnd)
        Me.Frame2.Controls.Add(Me.chkShowCapture)
        Me.Frame2.Controls.Add(Me.PayLoad3)
        Me.Frame2.Controls.Add(Me.cmdModeAuto)
        Me.Frame2.Controls.Add(Me.cmdVerify)
        Me.Frame2.Controls.Add(Me.Text2)
        Me.Frame2.Controls.Add(Me.Role2)
        Me.Frame2.Controls.Add(Me.FkNumeric2)
        Me.Frame2.Controls.Add(Me.FkAlpha2)
        Me.Frame2.Controls.Add(Me.PayLoad2)
        Me.Frame2.Controls.Add(Me.txtTime)
        Me.Frame2.Controls.Add(Me.Line16)
        Me.Frame2.Controls.Add(Me.Label17)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Line4)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 136)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(628, 185)
        Me.Frame2.TabIndex = 31
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Identification"
        '
        'cmdModeAutoEnd
        '
        Me.cmdModeAutoEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdModeAutoEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdModeAutoEnd.Enabled = False
        Me.cmdModeAutoEnd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModeAutoEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdModeAutoEnd.Location = New System.Drawing.Point(356, 120)
        Me.cmdModeAutoEnd.Name = "cmdModeAutoEnd"
        Me.cmdModeAutoEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdModeAutoEnd.Size = New System.Drawing.Size(97, 45)
        Me.cmdModeAutoEnd.TabIndex = 52
        Me.cmdModeAutoEnd.Text = "End Mode auto"
        '
        'chkShowCapture
        '
        Me.chkShowCapture.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowCapture.Checked = True
        Me.chkShowCapture.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowCapture.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowCapture.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowCapture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowCapture.Location = New System.Drawing.Point(12, 76)
        Me.chkShowCapture.Name = "chkShowCapture"
        Me.chkShowCapture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowCapture.Size = New System.Drawing.Size(141, 21)
        Me.chkShowCapture.TabIndex = 46
        Me.chkShowCapture.TabStop = False
        Me.chkShowCapture.Text = "Show capture"
        '
        'PayLoad3
        '
        Me.PayLoad3.AcceptsReturn = True
        Me.PayLoad3.AutoSize = False
        Me.PayLoad3.BackColor = System.Drawing.SystemColors.Window
        Me.PayLoad3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PayLoad3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PayLoad3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PayLoad3.Location = New System.Drawing.Point(12, 140)
        Me.PayLoad3.MaxLength = 0
        Me.PayLoad3.Name = "PayLoad3"
        Me.PayLoad3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PayLoad3.Size = New System.Drawing.Size(169, 15)
        Me.PayLoad3.TabIndex = 14
        Me.PayLoad3.Text = ""
        '
        'cmdModeAuto
        '
        Me.cmdModeAuto.BackColor = System.Drawing.SystemColors.Control
        Me.cmdModeAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdModeAuto.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModeAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdModeAuto.Location = New System.Drawing.Point(252, 120)
        Me.cmdModeAuto.Name = "cmdModeAuto"
        Me.cmdModeAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdModeAuto.Size = New System.Drawing.Size(97, 45)
        Me.cmdModeAuto.TabIndex = 15
        Me.cmdModeAuto.Text = "Mode auto"
        '
        'cmdVerify
        '
        Me.cmdVerify.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVerify.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdVerify.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVerify.Location = New System.Drawing.Point(252, 32)
        Me.cmdVerify.Name = "cmdVerify"
        Me.cmdVerify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdVerify.Size = New System.Drawing.Size(97, 45)
        Me.cmdVerify.TabIndex = 9
        Me.cmdVerify.Text = "VERIFY"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.AutoSize = False
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(116, 36)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(61, 29)
        Me.Text2.TabIndex = 8
        Me.Text2.Text = ""
        '
        'Role2
        '
        Me.Role2.AcceptsReturn = True
        Me.Role2.AutoSize = False
        Me.Role2.BackColor = System.Drawing.SystemColors.Window
        Me.Role2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Role2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Role2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Role2.Location = New System.Drawing.Point(364, 36)
        Me.Role2.MaxLength = 0
        Me.Role2.Name = "Role2"
        Me.Role2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Role2.Size = New System.Drawing.Size(61, 37)
        Me.Role2.TabIndex = 10
        Me.Role2.Text = ""
        '
        'FkNumeric2
        '
        Me.FkNumeric2.AcceptsReturn = True
        Me.FkNumeric2.AutoSize = False
        Me.FkNumeric2.BackColor = System.Drawing.SystemColors.Window
        Me.FkNumeric2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FkNumeric2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FkNumeric2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FkNumeric2.Location = New System.Drawing.Point(432, 36)
        Me.FkNumeric2.MaxLength = 0
        Me.FkNumeric2.Name = "FkNumeric2"
        Me.FkNumeric2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FkNumeric2.Size = New System.Drawing.Size(61, 37)
        Me.FkNumeric2.TabIndex = 11
        Me.FkNumeric2.Text = ""
        '
        'FkAlpha2
        '
        Me.FkAlpha2.AcceptsReturn = True
        Me.FkAlpha2.AutoSize = False
        Me.FkAlpha2.BackColor = System.Drawing.SystemColors.Window
        Me.FkAlpha2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FkAlpha2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FkAlpha2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FkAlpha2.Location = New System.Drawing.Point(500, 36)
        Me.FkAlpha2.MaxLength = 0
        Me.FkAlpha2.Name = "FkAlpha2"
        Me.FkAlpha2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FkAlpha2.Size = New System.Drawing.Size(116, 37)
        Me.FkAlpha2.TabIndex = 12
        Me.FkAlpha2.Text = ""
        '
        'PayLoad2
        '
        Me.PayLoad2.AcceptsReturn = True
        Me.PayLoad2.AutoSize = False
        Me.PayLoad2.BackColor = System.Drawing.SystemColors.Window
        Me.PayLoad2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PayLoad2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PayLoad2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PayLoad2.Location = New System.Drawing.Point(368, 88)
        Me.PayLoad2.MaxLength = 0
        Me.PayLoad2.Name = "PayLoad2"
        Me.PayLoad2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PayLoad2.Size = New System.Drawing.Size(197, 15)
        Me.PayLoad2.TabIndex = 13
        Me.PayLoad2.Text = ""
        '
        'txtTime
        '
        Me.txtTime.AcceptsReturn = True
        Me.txtTime.AutoSize = False
        Me.txtTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTime.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTime.Location = New System.Drawing.Point(4, 36)
        Me.txtTime.MaxLength = 0
        Me.txtTime.Name = "txtTime"
        Me.txtTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTime.Size = New System.Drawing.Size(105, 29)
        Me.txtTime.TabIndex = 7
        Me.txtTime.Text = ""
        '
        'Line16
        '
        Me.Line16.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line16.Location = New System.Drawing.Point(208, 144)
        Me.Line16.Name = "Line16"
        Me.Line16.Size = New System.Drawing.Size(36, 1)
        Me.Line16.TabIndex = 55
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(12, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(65, 17)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Payload"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(116, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(65, 17)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Result"
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.Location = New System.Drawing.Point(204, 56)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(36, 1)
        Me.Line4.TabIndex = 56
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(300, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(65, 17)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Payload"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(500, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(65, 17)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "FkAlpha"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(432, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 17)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "FkNumeric"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(364, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Role"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(4, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(45, 21)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Time"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Command1)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Controls.Add(Me.role1)
        Me.Frame1.Controls.Add(Me.FkNumeric1)
        Me.Frame1.Controls.Add(Me.Fkalpha1)
        Me.Frame1.Controls.Add(Me.chkAdminValidation)
        Me.Frame1.Controls.Add(Me.PayLoad1)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Line1)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(164, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(429, 117)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Enroll"
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(140, 32)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(69, 41)
        Me.Command1.TabIndex = 2
        Me.Command1.Text = "ENROLL"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.AutoSize = False
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(8, 32)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(61, 33)
        Me.Text1.TabIndex = 1
        Me.Text1.Text = ""
        '
        'role1
        '
        Me.role1.AcceptsReturn = True
        Me.role1.AutoSize = False
        Me.role1.BackColor = System.Drawing.SystemColors.Window
        Me.role1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.role1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.role1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.role1.Location = New System.Drawing.Point(224, 36)
        Me.role1.MaxLength = 0
        Me.role1.Name = "role1"
        Me.role1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.role1.Size = New System.Drawing.Size(61, 33)
        Me.role1.TabIndex = 3
        Me.role1.Text = "1"
        '
        'FkNumeric1
        '
        Me.FkNumeric1.AcceptsReturn = True
        Me.FkNumeric1.AutoSize = False
        Me.FkNumeric1.BackColor = System.Drawing.SystemColors.Window
        Me.FkNumeric1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FkNumeric1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FkNumeric1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FkNumeric1.Location = New System.Drawing.Point(292, 36)
        Me.FkNumeric1.MaxLength = 0
        Me.FkNumeric1.Name = "FkNumeric1"
        Me.FkNumeric1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FkNumeric1.Size = New System.Drawing.Size(61, 33)
        Me.FkNumeric1.TabIndex = 4
        Me.FkNumeric1.Text = ""
        '
        'Fkalpha1
        '
        Me.Fkalpha1.AcceptsReturn = True
        Me.Fkalpha1.AutoSize = False
        Me.Fkalpha1.BackColor = System.Drawing.SystemColors.Window
        Me.Fkalpha1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fkalpha1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fkalpha1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fkalpha1.Location = New System.Drawing.Point(360, 36)
        Me.Fkalpha1.MaxLength = 0
        Me.Fkalpha1.Name = "Fkalpha1"
        Me.Fkalpha1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fkalpha1.Size = New System.Drawing.Size(61, 33)
        Me.Fkalpha1.TabIndex = 5
        Me.Fkalpha1.Text = ""
        '
        'chkAdminValidation
        '
        Me.chkAdminValidation.BackColor = System.Drawing.SystemColors.Control
        Me.chkAdminValidation.Checked = True
        Me.chkAdminValidation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdminValidation.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAdminValidation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdminValidation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdminValidation.Location = New System.Drawing.Point(8, 76)
        Me.chkAdminValidation.Name = "chkAdminValidation"
        Me.chkAdminValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAdminValidation.Size = New System.Drawing.Size(113, 21)
        Me.chkAdminValidation.TabIndex = 25
        Me.chkAdminValidation.TabStop = False
        Me.chkAdminValidation.Text = "Admin Validation"
        '
        'PayLoad1
        '
        Me.PayLoad1.AcceptsReturn = True
        Me.PayLoad1.AutoSize = False
        Me.PayLoad1.BackColor = System.Drawing.SystemColors.Window
        Me.PayLoad1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PayLoad1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PayLoad1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PayLoad1.Location = New System.Drawing.Point(224, 80)
        Me.PayLoad1.MaxLength = 0
        Me.PayLoad1.Name = "PayLoad1"
        Me.PayLoad1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PayLoad1.Size = New System.Drawing.Size(197, 15)
        Me.PayLoad1.TabIndex = 6
        Me.PayLoad1.Text = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Result"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(224, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Role"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(292, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "FkNumeric"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(360, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "FkAlpha"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(96, 48)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(36, 1)
        Me.Line1.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(156, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Payload"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(448, 528)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(69, 32)
        Me.Button2.TabIndex = 48
        Me.Button2.Text = "Clear All"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(640, 561)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(25, 37)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BioCert Sample"
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents txtHostName As System.Windows.Forms.TextBox
    Public WithEvents txtHostPort As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdRemoveNum As System.Windows.Forms.Button
    Public WithEvents FkNumeric3 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents cmdRemove As System.Windows.Forms.Button
    Public WithEvents FkAlpha3 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents cmdRemoveFIR As System.Windows.Forms.Button
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Line7 As System.Windows.Forms.Label
    Public WithEvents Line10 As System.Windows.Forms.Label
    Public WithEvents Line12 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdModeAutoEnd As System.Windows.Forms.Button
    Public WithEvents chkShowCapture As System.Windows.Forms.CheckBox
    Public WithEvents PayLoad3 As System.Windows.Forms.TextBox
    Public WithEvents cmdModeAuto As System.Windows.Forms.Button
    Public WithEvents cmdVerify As System.Windows.Forms.Button
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Role2 As System.Windows.Forms.TextBox
    Public WithEvents FkNumeric2 As System.Windows.Forms.TextBox
    Public WithEvents FkAlpha2 As System.Windows.Forms.TextBox
    Public WithEvents PayLoad2 As System.Windows.Forms.TextBox
    Public WithEvents txtTime As System.Windows.Forms.TextBox
    Public WithEvents Line16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents role1 As System.Windows.Forms.TextBox
    Public WithEvents FkNumeric1 As System.Windows.Forms.TextBox
    Public WithEvents Fkalpha1 As System.Windows.Forms.TextBox
    Public WithEvents chkAdminValidation As System.Windows.Forms.CheckBox
    Public WithEvents PayLoad1 As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Button2 As System.Windows.Forms.Button
#End Region 
End Class
