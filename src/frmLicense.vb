''' <summary>
''' Implements the licensing screen: a trial window, a registration panel and a purchase link,
''' driven by the eSellerate eWeb SDK and a trial-lock control. The nested RegDetails keeps the
''' serial number, user name and extra data as values under HKLM, so every read and write of those
''' properties goes straight to the registry. Registration writes those values first and then
''' validates them through isReg, activating online and falling back to manual activation if the
''' webstore can't be reached. Closing the form while unregistered and out of trial ends the whole
''' process. The private New must run first, and New(IsSplashScreen) calls it to choose the
''' edition's keys and the control set to show.
''' </summary>
Public Class frmLicense
#Region " Component Properties "
    ''' <summary>
    ''' eWeb performs validation, activation and purchase calls; eWebRD receives the order details
    ''' that a purchase or update check fills in.
    ''' </summary>
    Private eWeb As eWebControl.eWebSDK
    Private eWebRD As eWebControl.eWebResultData

    ''' <summary>
    ''' Publisher ID passed to every activation call.
    ''' </summary>
    Private Const esPubID As String = "PUBLISHER_ID"

    ''' <summary>
    ''' Publisher keys per edition; New copies one into _esPubKey, and ValidateSN can switch to the
    ''' 2500 key for matching serial prefixes.
    ''' </summary>
    Private Const esPubKey_2500 As String = "PUBLISHER_KEY_2500"
    Private Const esPubKey_Cls As String = "PUBLISHER_KEY_CLS"
    Private Const esPubKey_Pro As String = "PUBLISHER_KEY_PRO"

    ''' <summary>
    ''' Embedded webstore ID used by Buy and CheckForUpdate.
    ''' </summary>
    Private Const esEmbWebStoreID As String = "WEBSTORE_ID"

    ''' <summary>
    ''' SKU per edition; the 2500 edition also uses the Cls SKU.
    ''' </summary>
    Private Const esSKUID_Cls As String = "SKU_ID_CLS"
    Private Const esSKUID_Pro As String = "SKU_ID_PRO"
    Private Const esPreviewID As String = ""

    ''' <summary>
    ''' Activation IDs per edition; New chooses one into _esActvID.
    ''' </summary>
    Private Const esActvID_2500 As String = "ACTIVATION_ID_2500"
    Private Const esActvID_Cls As String = "ACTIVATION_ID_CLS"
    Private Const esActvID_Pro As String = "ACTIVATION_ID_PRO"

    Private Const esLayoutID As String = ""

    ''' <summary>
    ''' Order ID from the last successful purchase.
    ''' </summary>
    Private _esOrderID As String

    ''' <summary>
    ''' Billing fields filled from eWebRD after a successful purchase; the first and last names also
    ''' supply the fallback registered name.
    ''' </summary>
    Private _esBillingFirstName As String
    Private _esBillingLastName As String
    Private _esBillingEmail As String
    Private _esBillingCountry As String
    Private _esBillingAddress1 As String
    Private _esBillingAddress2 As String
    Private _esBillingCity As String
    Private _esBillingState As String
    Private _esBillingZIP As String
    Private _esBillingPhone As String
    Private _esBillingCompany As String
    Private _esOrderLineCount As String

    ''' <summary>
    ''' Edition-specific keys chosen once in New from VER_DEFINED; for example GP2500 gets the 2500
    ''' key and activation ID but the Cls SKU.
    ''' </summary>
    Private _esActvID As String
    Private _esPubKey As String
    Private _esSKUID As String

    Private _tbSN_set() As TextBox
    ''' <summary>
    ''' Groups of controls shown together for each screen state; cmdRegister_Click and New swap
    ''' between them by toggling Visible.
    ''' </summary>
    Private _IsRegControls() As Control
    Private _IsNotRegControls() As Control
    Private _IsTrialControls() As Control

    Private _IsSplashScreen As Boolean

    Private _bgColor As Color
    Private _fColor As Color

    ''' <summary>
    ''' Registry-backed serial, name and extra data, together with the SDK validation calls.
    ''' </summary>
    Private curRegDetails As RegDetails

#End Region

    ''' <summary>
    ''' Registered means the stored serial validates against the edition's publisher key and is
    ''' activated; both checks re-read the registry on every access.
    ''' </summary>
    Public ReadOnly Property isReg() As Boolean
        Get
            Try
                If Me.curRegDetails.ValidateActv(esPubID, Me._esActvID) And Me.curRegDetails.ValidateSN(Me._esPubKey) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                ' Any exception reads as unregistered after the user is told, so callers never see
                ' a throw from here.
                MsgBox("Unable to verify registration details automatically." & vbCr & vbCr & ex.ToString, MsgBoxStyle.Exclamation, "GenoPal Pro - Auto-verify Error.")
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns the days left while the trial runs, or -1 once it has ended or can't be checked; the
    ''' label text is updated as a side effect each time it is read.
    ''' </summary>
    Public ReadOnly Property isTrial() As Int32
        Get
            ' returns no(equal or more than 0) if still attempting to TRY
            ' returns yes(-1) if trial ended..

            Try
                ' The lock control is reconfigured on every read so the license file lives in the
                ' local app-data folder from frmPalette and no prompts or order button of its own
                ' appear.
                With Me.VBOLockIt
                    .SetPath(frmPalette.Dir_LocalAppData)
                    .Hidden = True         ' LIC file is hidden
                    .AntiDump()            ' Anti-Memory Dumpers
                    .EnhSoftIce()          ' Enhance Anti Soft Ice
                    .AntiCode(True)        ' Anti-Code to pop up MsgBox when reversing (Remove Msgbox in release)
                    .Events(True)          ' So do not prompt trial button
                    .UseBios(1)            ' file includes BIOS S/N
                    .Visible = False       ' Hide all trial prompt
                    .SetOrderButton(0)     ' No ordering button
                End With

                ' -1 is the running-trial status here; for example, with 5 days remaining the
                ' notice reads "5 day(s) left" and 5 is returned, which frmLicense_FormClosed
                ' treats as still in trial.
                Select Case Me.VBOLockIt.GetTrialStatus
                    Case -1
                        lbTrialNotice.Text = "Thank you for trying GenoPal Pro 1.0." & _
                                             vbCr & vbCr & _
                                             Me.VBOLockIt.DaysRemaining & " day(s) left."

                        Return Me.VBOLockIt.DaysRemaining

                    ' Status codes 0 through 5 and any unknown code all end the trial, and only 0
                    ' and 1 explain why in the notice.
                    Case 0 ' STATUS_NOTFOUND
                        lbTrialNotice.Text = "License.dat  - File Not Found!"
                        Return -1

                    Case 1 ' STATUS_EXPIRED
                        lbTrialNotice.Text = "Thank you for trying GenoPal Pro 1.0." & _
                                             vbCr & vbCr & _
                                             "Trial has expired."
                        Return -1
                    Case 2 ' STATUS_DENIED
                        Return -1 ' Denied Install
                    Case 3 ' STATUS_VERYFAIL
                        Return -1 ' Crack file
                    Case 4
                        Return -1
                    Case 5
                        Return -1
                    Case Else
                        Return -1
                End Select
            Catch ex As Exception
                ' Errors are written to the console only and count as an ended trial.
                Console.WriteLine(ex.ToString)
                Return -1
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Passes through RegDetails.SwatchEnabled.
    ''' </summary>
    Public ReadOnly Property SwatchEnabled() As Boolean
        Get
            Return Me.curRegDetails.SwatchEnabled
        End Get
    End Property

    ''' <summary>
    ''' Kept private so the form is only built through New(IsSplashScreen), which calls it first.
    ''' </summary>
    Private Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' SDK objects must exist before RegDetails is built, because it holds this eWeb instance
        ' for its validation calls.
        Me.eWeb = New eWebControl.eWebSDK
        Me.eWebRD = New eWebControl.eWebResultData

        ' The compile-time edition chooses the key, activation ID and SKU that every later
        ' validation, activation and purchase uses.
        If VER_DEFINED = GP_Version.GPPRO1000 Then
            Me._esPubKey = esPubKey_Pro : Me._esActvID = esActvID_Pro : Me._esSKUID = esSKUID_Pro
        ElseIf VER_DEFINED = GP_Version.GP2500 Then
            Me._esPubKey = esPubKey_2500 : Me._esActvID = esActvID_2500 : Me._esSKUID = esSKUID_Cls
        Else
            Me._esPubKey = esPubKey_Cls : Me._esActvID = esActvID_Cls : Me._esSKUID = esSKUID_Cls
        End If

        ' Building RegDetails creates the registry keys and may end the process if it can't.
        Me.curRegDetails = New RegDetails(Me.eWeb)

        ' lbPurchaseNow is in both the trial and unregistered sets, and the registered set is a
        ' subset of the unregistered one.
        Me._IsTrialControls = New Control() {lbTrialNotice, cmdTry, cmdRegister, lbPurchaseNow}
        Me._IsNotRegControls = New Control() {lbUserName, lbSerialNumber, tbUserName, tbSerialNum, cmdOK, lbPurchaseNow}
        Me._IsRegControls = New Control() {lbUserName, tbUserName}

        ' The trial set shows at start; a registered copy shows its user name, read only.
        Dim shown() As Control = Me._IsTrialControls
        ' isReg here runs both the serial and the activation checks against the registry.
        If Me.isReg Then
            shown = Me._IsRegControls
            Me.tbUserName.Text = Me.curRegDetails.UserName
            Me.tbUserName.ReadOnly = True
        End If
        ' Hiding the union of both sets first also hides the registered controls, since they are
        ' part of it, so only the chosen set is left visible.
        For Each c As Control In Me._IsTrialControls.Concat(Me._IsNotRegControls) : c.Visible = False : Next
        For Each c As Control In shown : c.Visible = True : Next

        ' Form events are wired by hand here; the button handlers use Handles.
        AddHandler Me.Load, AddressOf Me.frmLicense_Load
        AddHandler Me.FormClosed, AddressOf Me.frmLicense_FormClosed
        AddHandler Me.MouseDown, AddressOf Me.frmLicense_MouseDown
    End Sub

    ''' <summary>
    ''' Public entry point; when IsSplashScreen is True and the copy is registered, the form closes
    ''' itself.
    ''' </summary>
    Public Sub New(ByVal IsSplashScreen As Boolean)
        Me.New()

        Me._IsSplashScreen = IsSplashScreen

        ' isReg is evaluated again here, after the private New already checked it.
        If Me.isReg Then
            If IsSplashScreen Then
                ' A registered splash closes after 2000 ms when the timer's Tick calls
                ' cmdExit_Click; without a visible Exit button it can also be dismissed by
                ' clicking the form.
                With (New Timer) : .Interval = 2000 : AddHandler .Tick, AddressOf Me.cmdExit_Click : .Start() : End With
            Else
                Me.cmdExit.Visible = True   ' Provide Exit button for Licensed Version if loaded Modally
            End If
        Else
            Me.cmdExit.Visible = True   ' Provide Exit button for TRY mode
        End If
    End Sub

#Region " Private Methods "
    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Entry from the OK button: requires both fields, then hands off to the full overload with no
    ''' extra data and online activation first.
    ''' </summary>
    Private Function Register() As Boolean
        Dim SNum As String = Me.tbSerialNum.Text
        ' Only spaces are trimmed from the serial; the user name is passed as typed.
        SNum = SNum.Trim(" ")

        If Me.tbUserName.Text = "" Or SNum = "" Then
            MsgBox("Please enter User Name and Serial Number to proceed.", MsgBoxStyle.Exclamation, "GenoPal Pro - Details Required.")
            Return False
        Else
            Return Register(SNum, Me.tbUserName.Text, "", False)
        End If
    End Function

    ''' <summary>
    ''' The details are written to the registry before any check, so validation always reads the
    ''' stored values rather than these parameters.
    ''' </summary>
    Private Function Register(ByVal SNum As String, ByVal UName As String, ByVal ExData As String, ByVal ManualActv As Boolean) As Boolean
        ' Each setter needs Administrator rights; without them nothing is written and the checks
        ' below see the old values.
        Me.curRegDetails.SerialNum = SNum
        Me.curRegDetails.UserName = UName
        Me.curRegDetails.extraData = ExData

        ' An already activated serial succeeds without contacting the activation server.
        If Me.isReg Then
            MsgBox("Thank you for registering GenoPal Pro!" & vbCr & _
                       vbCr & _
                       "Feel free to contact us anytime at feedback@vendor.example." & _
                       vbCr & _
                       "We would love to hear your comments and feedbacks.", MsgBoxStyle.Information, "GenoPal Pro - Registration Successful!")

            Return True
        Else
            ' The loop body runs once: every branch either returns or leaves with Exit Do, which
            ' reaches Return False.
            Do
                ' A serial that fails validation is reported as invalid details, and no activation
                ' is attempted.
                If Me.curRegDetails.ValidateSN(Me._esPubKey) Then
                    If Me.curRegDetails.ValidateActv(esPubID, Me._esActvID) Then

                        MsgBox("Thank you for registering GenoPal Pro!" & vbCr & _
                               vbCr & _
                               "Feel free to contact us anytime at feedback@vendor.example." & _
                               vbCr & _
                               "We would love to hear your comments and feedbacks.", MsgBoxStyle.Information, "GenoPal Pro - Registration Successful!")

                        Return True

                    Else
                        ' A valid but unactivated serial is activated here, online first or
                        ' through the manual dialog when ManualActv is True.
                        Dim eActv As Int32
                        If ManualActv Then
                            ' Use Manual Activation
                            eActv = Me.eWeb.eWeb_ManualActivateSerialNumber(esPubID, Me._esActvID, Me.curRegDetails.SerialNum, "GenoPal Pro", "Contact us at support@vendor.example for prompt assistance.")
                        Else
                            ' Activate via Connection
                            eActv = Me.eWeb.eWeb_ActivateSerialNumber(esPubID, Me._esActvID, Me.curRegDetails.SerialNum, True)
                        End If


                        ' A result of zero or above counts as success; the negative codes select
                        ' the message shown.
                        Select Case eActv
                            Case Is > 0
                                MsgBox("Thank you for registering GenoPal Pro!" & vbCr & _
                                        vbCr & _
                                        "Feel free to contact us anytime at feedback@vendor.example." & _
                                        vbCr & _
                                        "We would love to hear your comments and feedbacks.", MsgBoxStyle.Information, "GenoPal Pro - Registration Successful!")
                                Return True
                            Case 0
                                MsgBox("Thank you for registering GenoPal Pro!" & vbCr & _
                                        vbCr & _
                                        "Feel free to contact us anytime at feedback@vendor.example." & _
                                        vbCr & _
                                        "We would love to hear your comments and feedbacks.", MsgBoxStyle.Information, "GenoPal Pro - Registration Successful!")
                                Return True
                            ' Activation-limit and -536543220 results leave without a message of
                            ' their own.
                            Case -536543228
                                ' SN has exceed its Activation Limit
                                Exit Do
                            Case -536543231
                                MsgBox("Invalid Activation Key. Please contact us at " & vbCr & vbCr & _
                                       "support@vendor.example for prompt assistance.", MsgBoxStyle.Exclamation, "GenoPal Pro - Unable to Activate")
                                Exit Do

                            Case -536543226
                                MsgBox("Serial Number entered has been black-listed from further activation." & vbCr & vbCr & _
                                       "Please contact us at support@vendor.example for prompt assistance.", MsgBoxStyle.Critical, "GenoPal Pro - Unable to Activate")
                                Exit Do

                            Case -536543224
                                MsgBox("Serial Number entered has met its activations limit allowed" & vbCr & _
                                       "for the number of license(s) purchased." & vbCr & vbCr & _
                                       "Please contact us at support@vendor.example for prompt assistance.", MsgBoxStyle.Critical, "GenoPal Pro - Unable to Activate")
                                Exit Do

                            Case -536543220
                                Exit Do

                            ' When the webstore can't be reached, registration is repeated with
                            ' ManualActv True, which rewrites the same registry values and takes
                            ' the manual path.
                            Case -536739837 ' OnLine Webstore not reachable.. EWEB_NEEDINTERNET
                                Return Me.Register(SNum, UName, ExData, True)

                            Case -536543220
                                Exit Do

                            ' Any other code is shown to the user with its number.
                            Case Else
                                MsgBox("[ACTIVATION ERROR] " & eActv & vbCr & vbCr & _
                                                  "Please try again. If error persists, please contact us at" & vbCr & _
                                                  "support@vendor.example for prompt assistance. Thank you.", MsgBoxStyle.Exclamation, "GenoPal Pro - Manual Activation")
                                Exit Do
                        End Select

                    End If

                Else
                    MsgBox("Registration Details entered are invalid. Please refer to your purchase receipt" & vbCr & _
                        "for the correct details, and try again." & vbCr & _
                        vbCr & _
                        "If problem persists, please contact us at support@vendor.example" & vbCr & _
                        " to verify your purchase details.", MsgBoxStyle.Exclamation, "GenoPal Pro - Invalid Registration Details")
                    Exit Do
                End If
            Loop

            ' Reached only through Exit Do, after a failed validation or activation.
            Return False
        End If
    End Function

    ''' <summary>
    ''' Buys through the embedded webstore and stores the first order line's serial, name and extra
    ''' data in the registry; it does not activate, so the caller checks isReg afterwards.
    ''' </summary>
    Private Function Buy() As Boolean
        Console.WriteLine("Accessing eSellerate WebStore...")

        ' Non-administrators are stopped before the store opens, since writing the purchased
        ' serial to HKLM needs admin rights.
        If Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
            MsgBox("Administrative Rights Required To Proceed." & vbCr & _
                   vbCr & _
                   "Purchase must be done in an account with Administrator rights." & vbCr & _
                   "Please contact us at support@vendor.example if you need" & vbCr & _
                   "further clarification. Thank you.", MsgBoxStyle.Critical, "GenoPal Pro - Administrative Rights Required.")
            Return False
        End If

        '' SERIAL NUMBER KEY REQUIRES ADMIN RIGHTS
        Dim eProcess As Int32 = Me.eWeb.eWeb_Purchase(esEmbWebStoreID, _
                                                      Me._esSKUID, _
                                                      "", _
                                                      "", _
                                                      "", "", _
                                                      "", Me._esActvID, _
                                                      "", _
                                                      Me.eWebRD)

        ' Only code 0 copies the order data; any other result returns False.
        Select Case eProcess
            Case 0 ' EWEB_SUCCESS
                ' Only the order ID, names, email, country and company are copied from the result.
                Me._esOrderID = Me.eWebRD.OrderID
                Me._esBillingFirstName = Me.eWebRD.BillingFirstName
                Me._esBillingLastName = Me.eWebRD.BillingLastName
                Me._esBillingEmail = Me.eWebRD.BillingEmail
                Me._esBillingCountry = Me.eWebRD.BillingCountry
                Me._esBillingCompany = Me.eWebRD.BillingCompany

                Dim ePrdName As String = ""
                Dim ePrdSN As String = ""
                Dim ePrdData As String = ""
                Dim ePrdUName As String = ""
                Dim ePrdExData As String = ""

                Dim i As Integer
                For i = 0 To Me.eWebRD.OrderLineCount - 1
                    If Me.eWebRD.eWeb_GetOrderItemsByIndex(i, "", "", ePrdName, ePrdUName, ePrdSN, ePrdExData, "", ePrdData, "") Then
                        ' A blank registered name falls back to the billing name, for example
                        ' "Ann" and "Lee" give "Ann Lee".
                        If ePrdUName = "" Then
                            ePrdUName = Me._esBillingFirstName + " " + Me._esBillingLastName
                        End If
                        ' These writes go to the registry through the RegDetails setters.
                        Me.curRegDetails.SerialNum = ePrdSN
                        Me.curRegDetails.UserName = ePrdUName
                        Me.curRegDetails.extraData = ePrdExData

                        ' Register Once Only..
                        Return True
                    Else
                        MsgBox("[ERROR] Unable to retrieve SN from Server. Please contact us at" & vbCr & _
                        "sales@vendor.example with your Order ID and relevant purchase details" & vbCr & _
                        "for prompt assistance. Thank you.", MsgBoxStyle.Exclamation, "GenoPal Pro - Unknown SN")
                        Return False
                    End If
                Next i

            Case -536870908 ' EWEB_NOT_SUCCESSFUL
                MsgBox("[ERROR] Purchase is not successful. Please contact us at" & vbCr & _
                        "sales@vendor.example for prompt assistance. Thank you.", MsgBoxStyle.Exclamation, "GenoPal Pro - Purchase Unsuccessful.")
                Return False
            Case Else
                Return False
        End Select

        ' Reached only when a successful purchase has no order lines.
        Me.eWebRD = Nothing

        Return False
    End Function

    ''' <summary>
    ''' Asks the webstore about updates with the same store, SKU and activation IDs as Buy, filling
    ''' eWebRD; neither matched result code triggers any action.
    ''' </summary>
    Private Sub CheckForUpdate()
        Select Case Me.eWeb.eWeb_CheckForUpdate(esEmbWebStoreID, _
                                                _esSKUID, _
                                                "", _
                                                "", _
                                                "", "", _
                                                "", Me._esActvID, _
                                                "", _
                                                Me.eWebRD)
            Case 1610612742

            Case 1610612743

        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Also the timer target for the registered splash screen.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unregistered copies with no trial days left terminate the application here, so closing the
    ''' form by any route ends the program.
    ''' </summary>
    Private Sub frmLicense_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' isTrial re-runs the trial lock check, and a remaining count of 0 counts as ended as
        ' well.
        If Me.isReg Then
            ' Do Nothing here

        ElseIf Me.isTrial <= 0 Then ' Trial Ended
            End

        End If
    End Sub

    ''' <summary>
    ''' Closing with days left lets the application continue in trial mode.
    ''' </summary>
    Private Sub cmdTry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTry.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form stays open after a failed registration so the user can correct the details.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Me.Register Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Switches from the trial view to the entry view; the user name field keeps whatever ReadOnly
    ''' state New set.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click

        For i As Integer = 0 To Me._IsTrialControls.Length - 1 : Me._IsTrialControls(i).Visible = False : Next i
        For i As Integer = 0 To Me._IsRegControls.Length - 1 : Me._IsRegControls(i).Visible = False : Next i

        For i As Integer = 0 To Me._IsNotRegControls.Length - 1 : Me._IsNotRegControls(i).Visible = True : Next i

    End Sub

    ''' <summary>
    ''' A purchase stores the serial but may not activate it, so the form closes only when isReg
    ''' passes.
    ''' </summary>
    Private Sub lbPurchaseNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbPurchaseNow.Click
        If Me.Buy Then
            If Me.isReg Then
                Me.Close()
            End If
        End If

        ' The Exit button is shown after any attempt, successful or not, so the user can always
        ' leave.
        Me.cmdExit.Visible = True
    End Sub

    ''' <summary>
    ''' Clicking the form closes it only while cmdExit is hidden; New makes it visible in every case
    ''' except a registered splash.
    ''' </summary>
    Private Sub frmLicense_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not Me.cmdExit.Visible Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Wraps the SDK instance and the HKLM product key; its state is only two references, so copies
    ''' of it read and write the same registry values.
    ''' </summary>
    Private Structure RegDetails

        Private _eWeb As eWebControl.eWebSDK

        ''' <summary>
        ''' Makes sure Software, then the vendor, product and 1.0 subkeys exist by opening each
        ''' parent with write access, then keeps the product key open read-only.
        ''' </summary>
        Public Sub New(ByVal eWebSDK As eWebControl.eWebSDK)
            Me._eWeb = eWebSDK

            Try
                ' Each level is probed read-only first, so write access is requested only when a
                ' key has to be created.
                If My.Computer.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Dorvevio") Is Nothing Then _
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software", True).CreateSubKey("Dorvevio")

                If My.Computer.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Dorvevio").OpenSubKey("GenoPal Pro") Is Nothing Then _
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software", True).OpenSubKey("Dorvevio", True).CreateSubKey("GenoPal Pro")

                If My.Computer.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Dorvevio").OpenSubKey("GenoPal Pro").OpenSubKey("1.0") Is Nothing Then _
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software", True).OpenSubKey("Dorvevio", True).OpenSubKey("GenoPal Pro", True).CreateSubKey("1.0")

                ' Opened without write access; the setters therefore open their own writable path
                ' each time.
                Me.RootRegKey_ReadOnly = My.Computer.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Dorvevio").OpenSubKey("GenoPal Pro")

                ' An empty 1.0 key gets empty serial, name and extra data values so that later
                ' reads find them.
                If Me.RootRegKey_ReadOnly.OpenSubKey("1.0").ValueCount = 0 Then
                    Me.SerialNum = ""
                    Me.UserName = ""
                    Me.extraData = ""
                End If
            Catch ex As Exception
                ' Any failure, such as lacking rights to create HKLM keys, ends the process after
                ' this message.
                MsgBox("Administrative Rights Required To Proceed." & vbCr & _
                       vbCr & _
                       "Purchase must be done in an account with Administrator rights." & vbCr & _
                       "Please contact us at support@vendor.example if you need" & vbCr & _
                       "further clarification. Thank you.", MsgBoxStyle.Critical, "GenoPal Pro - Administrative Rights Required.")

                End
            End Try
        End Sub

        ''' <summary>
        ''' Picks the user name and publisher key from the serial's prefix, then returns the SDK's
        ''' validation result for the stored serial.
        ''' </summary>
        Public Function ValidateSN(ByVal PublisherKey As String) As Int32
            Try
                Dim UName As String = ""

                ' Serials shorter than 10 characters, and those without a matching prefix,
                ' validate with an empty user name.
                If Me.SerialNum.Length >= 10 Then
                    If Me.SerialNum.Substring(0, 7) = "GP250PC" Or _
                       Me.SerialNum.Substring(0, 7) = "GP250MC" Then
                        UName = Me.UserName

                        ' Serials with these prefixes always validate against the 2500 key,
                        ' whatever key was passed in.
                        PublisherKey = esPubKey_2500

                        ' For the "000" variants, for example GP250PC000123, the extra data is
                        ' copied from the 2.5 subkey into the stored extra data before validating.
                        If Me.SerialNum.Substring(0, 10) = "GP250PC000" Or _
                           Me.SerialNum.Substring(0, 10) = "GP250MC000" Then

                            ' Auto Verification

                            Dim oRegKey As Microsoft.Win32.RegistryKey = Me.RootRegKey_ReadOnly.OpenSubKey("2.5")

                            ' Assigning extraData writes the value to the registry through its
                            ' setter.
                            If Not oRegKey Is Nothing Then
                                Me.extraData = oRegKey.GetValue(EXTRADATA_TAG)
                            Else
                                MsgBox("Your Serial Number needs to be upgraded. Kindly contact us at " & vbCr & _
                                       "support@vendor.example for prompt assistance. Thank you.", MsgBoxStyle.Exclamation, "GenoPal Pro - Serial Number Expired.")
                                Return False
                            End If
                        End If

                    Else
                        UName = ""
                    End If
                End If

                Console.WriteLine("Username: " + UName)
                Console.WriteLine("Serial: " + Me.SerialNum)
                ' The serial and extra data are read back from the registry here.
                Return Me._eWeb.eWeb_ValidateSerialNumber(Me.SerialNum, UName, Me.extraData, PublisherKey)
            Catch ex As Exception
                MsgBox("Error Validating Serial Number: " & vbCr & vbCr & ex.ToString, MsgBoxStyle.Critical, "GenoPal Pro - Unknown Serial Number Error")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns True only for the SDK's activated-serial code; the invalid-serial code, every
        ''' other code and any exception give False.
        ''' </summary>
        Public Function ValidateActv(ByVal PublisherID As String, ByVal ActvID As String) As Boolean
            Try
                Select Case Me._eWeb.eWeb_ValidateActivation(PublisherID, ActvID, Me.SerialNum)
                    Case 537198593
                        'SN IS ACTIVATED 
                        'EWEB_ACTIVATE – This is a special – return code.  So if an application calls 
                        'eWeb_ValidateSerialNumber (using the eSellerate.eWebSDK.OCX), it can validate that 
                        'the key exists as an activated key.  If it does exist, 
                        'this code will be returned, and the application can then unlock the software immediately. 

                        Return True

                    Case -536543232
                        'Invalid Serial Number.

                        Return False

                    Case Else
                        ' OnLine Webstore not reachable..  
                        ' _INTERNET – This error is returned if the process requires an order record to be 
                        'retrieved from the webstore (Purchase, Download, GetKeyInfo) and the activation server 
                        'cannot be reached using DNS (connection error). 

                        Return False

                End Select

            Catch ex As Exception
                MsgBox("Error Validating Activation: " & vbCr & vbCr & ex.ToString, MsgBoxStyle.Critical, "GenoPal Pro - Unknown Activation Error")
                Return False
            End Try
        End Function

#Region "Registry Manager - Read Only"
        ''' <summary>
        ''' Value names used under the 1.0 subkey.
        ''' </summary>
        Public Const EXTRADATA_TAG As String = "PromptVal"
        Public Const SN_TAG As String = "SerialNum"
        Public Const USERNAME_TAG As String = "RegisteredTo"
        Public Const SWATCHCODE_TAG As String = "SwatchCode"

        ''' <summary>
        ''' Product key opened in the RegDetails constructor; each getter opens the 1.0 subkey
        ''' beneath it on every call.
        ''' </summary>
        Public RootRegKey_ReadOnly As Microsoft.Win32.RegistryKey

        ''' <summary>
        ''' Stored serial number; an exception, such as a missing 1.0 subkey, gives an empty string,
        ''' while a missing value comes back as Nothing from GetValue.
        ''' </summary>
        Public Property SerialNum() As String
            Get
                System.Console.WriteLine("Getting SN from Registry...")
                Try
                    Return Me.RootRegKey_ReadOnly.OpenSubKey("1.0").GetValue(SN_TAG)
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                Try
                    ' Writes require the Administrator role; otherwise a message is shown and the
                    ' value is left unchanged.
                    If Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
                        MsgBox("Unable to write to System Registry. Administrative rights required.", MsgBoxStyle.Critical, "GenoPal Pro - System Registry Error")
                        Exit Property
                    End If

                    ' The full writable path is reopened from LocalMachine because
                    ' RootRegKey_ReadOnly can't be written.
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software", True).OpenSubKey("Dorvevio", True).OpenSubKey("GenoPal Pro", True).OpenSubKey("1.0", True).SetValue(SN_TAG, value)
                Catch ex As Exception
                    MsgBox("Unable to write to System Registry.", MsgBoxStyle.Critical, "GenoPal Pro - System Registry Error")
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Stored registered user name, read and written the same way as SerialNum.
        ''' </summary>
        Public Property UserName() As String
            Get
                System.Console.WriteLine("Getting UserName from Registry...")
                Try
                    ' The value is written to the console before it is returned.
                    Console.Write(RootRegKey_ReadOnly.OpenSubKey("1.0").GetValue(USERNAME_TAG))
                    Return Me.RootRegKey_ReadOnly.OpenSubKey("1.0").GetValue(USERNAME_TAG)
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                Try
                    If Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
                        MsgBox("Unable to write to System Registry. Administrative rights required.", MsgBoxStyle.Critical, "GenoPal Pro - System Registry Error")
                        Exit Property
                    End If

                    My.Computer.Registry.LocalMachine.OpenSubKey("Software", True).OpenSubKey("Dorvevio", True).OpenSubKey("GenoPal Pro", True).OpenSubKey("1.0", True).SetValue(USERNAME_TAG, value)
                Catch ex As Exception
                    MsgBox("Unable to write to System Registry.", MsgBoxStyle.Critical, "GenoPal Pro - System Registry Error")
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Stored extra data passed to serial validation, read and written the same way as
        ''' SerialNum.
        ''' </summary>
        Public Property extraData() As String
            Get
                System.Console.WriteLine("Getting extraData from Registry...")
                Try
                    Return Me.RootRegKey_ReadOnly.OpenSubKey("1.0").GetValue(EXTRADATA_TAG)
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                Try
                    If Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
                        MsgBox("Unable to write to System Registry. Administrative rights required.", MsgBoxStyle.Critical, "GenoPal Pro - System Registry Error")
                        Exit Property
                    End If

                    My.Computer.Registry.LocalMachine.OpenSubKey("Software", True).OpenSubKey("Dorvevio", True).OpenSubKey("GenoPal Pro", True).OpenSubKey("1.0", True).SetValue(EXTRADATA_TAG, value)
                Catch ex As Exception
                    MsgBox("Unable to write to System Registry.", MsgBoxStyle.Critical, "GenoPal Pro - System Registry Error")
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Always reports True.
        ''' </summary>
        Public ReadOnly Property SwatchEnabled() As Boolean
            Get
                Try
                    Return True
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                    Return False
                End Try
            End Get
        End Property


#End Region

    End Structure

End Class
