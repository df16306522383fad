Imports System.Linq

''' <summary>
''' The licence screen: its start, Register, Purchase Now, and Info > License. No test here closes an unregistered licence form in this
''' process: its FormClosed ends the program, so that path runs in a program of its own.
''' </summary>
Public Class LicenseTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test starts from reset
    ''' settings.
    ''' </summary>
    Public Sub New()
        UiHelper.ResetSettings()
    End Sub

    ''' <summary>
    ''' Shows the licence form modeless, then pumps messages once so its Load work is done before a
    ''' test reads its controls.
    ''' </summary>
    Private Shared Function OpenLicense() As frmLicense
        Dim f As New frmLicense(True)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub ProgramStartsOnLicenceScreenAndTryEndsIt()
        ' CodeBase is a file URI, and LocalPath turns it into the plain path mono needs; the
        ' quotes keep a path with spaces as one argument.
        Dim exe As String = New Uri(GetType(frmLicense).Assembly.CodeBase).LocalPath
        Using p As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            ' timeout caps the wait at 60 seconds, and xdotool --sync blocks until a visible
            ' window with this title exists, then prints its id; an empty line means the screen
            ' never appeared.
            Dim search As Process = Process.Start(New ProcessStartInfo("timeout", "60 xdotool search --sync --onlyvisible --name ""License Manager""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim win As String = search.StandardOutput.ReadLine()
            search.WaitForExit()
            Assert.False(String.IsNullOrEmpty(win), "the licence screen did not open")
            ' The program must still be running here, or the clicks below could not be what ended
            ' it.
            Assert.False(p.HasExited)
            ' Try sits at 283,119 (83 by 42) on the 504 pixel wide licence screen, which the window
            ' scales to its font.
            Dim geometry As Process = Process.Start(New ProcessStartInfo("xdotool", "getwindowgeometry --shell " & win) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' getwindowgeometry --shell prints KEY=value lines, and the WIDTH line with its
            ' 6-character prefix cut gives the real width; e.g. a window 630 wide gives a scale of
            ' 1.25.
            Dim scale As Double = CInt(geometry.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.None).First(Function(l) l.StartsWith("WIDTH=")).Substring(6)) / 504
            ' The window takes clicks only once it is drawn, so Try is clicked until the program ends.
            Dim ended As Boolean = False
            ' Up to 30 rounds of a click and a one-second wait, so the test gives up after about
            ' half a minute.
            For i As Integer = 1 To 30
                ' 324,140 is the centre of Try, 283 + 83/2 and 119 + 42/2, scaled; at 1.25 the
                ' click lands at 405,175.
                Process.Start(New ProcessStartInfo("xdotool", String.Format("mousemove --window {0} {1} {2} click 1", win, CInt(324 * scale), CInt(140 * scale))) With {.UseShellExecute = False}).WaitForExit()
                ended = p.WaitForExit(1000)
                If ended Then Exit For
            Next
            Assert.True(ended, "Try did not end the program")
        End Using
    End Sub

    <Fact>
    Public Sub TrialShowsItsChoicesAndFindsNoLicenceFile()
        Dim lic As frmLicense = OpenLicense()
        ' And, not AndAlso, evaluates every Visible, and all five must be shown on the trial
        ' screen.
        Assert.True(lic.lbTrialNotice.Visible And lic.cmdTry.Visible And lic.cmdRegister.Visible And lic.lbPurchaseNow.Visible And lic.cmdExit.Visible)
        Assert.False(lic.tbSerialNum.Visible Or lic.cmdOK.Visible)
        Assert.Equal(-1, lic.isTrial)
        ' The notice says the licence file was not found; the text has two spaces before the dash.
        Assert.Equal("License.dat  - File Not Found!", lic.lbTrialNotice.Text)
        ' Hide rather than Close, since closing an unregistered licence form ends the process
        ' running the tests.
        lic.Hide()
    End Sub

    <Fact>
    Public Sub RegisterAsksForDetailsThenStoresThemAndIsRefused()
        Dim lic As frmLicense = OpenLicense()
        lic.cmdRegister.PerformClick()
        Assert.True(lic.tbUserName.Visible And lic.tbSerialNum.Visible And lic.cmdOK.Visible)
        Assert.False(lic.cmdTry.Visible)

        ' Armed before the click because the message box is modal and blocks until it is answered;
        ' an empty part matches any message box.
        Dim message As Func(Of String) = OnMessage("")
        lic.cmdOK.PerformClick()
        ' With both fields empty, OK asks for details instead of trying to validate.
        Assert.StartsWith("GenoPal Pro - Details Required." & vbLf, message())

        lic.tbUserName.Text = "Jane Doe"
        ' The serial has a space at each end, and the value stored below has them trimmed.
        lic.tbSerialNum.Text = " SN-4711 "
        message = OnMessage("")
        lic.cmdOK.PerformClick()
        Assert.StartsWith("GenoPal Pro - Invalid Registration Details" & vbLf, message())
        ' OpenSubKey returns Nothing for a missing key, so a missing level fails here with a
        ' NullReferenceException rather than an assertion.
        Dim key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Dorvevio").OpenSubKey("GenoPal Pro").OpenSubKey("1.0")
        Assert.Equal("SN-4711", key.GetValue("SerialNum"))
        Assert.Equal("Jane Doe", key.GetValue("RegisteredTo"))
        ' A refused registration leaves the licence screen open.
        Assert.True(lic.Visible)
        lic.Hide()
    End Sub

    <Fact>
    Public Sub PurchaseIsNotSuccessful()
        Dim lic As frmLicense = OpenLicense()
        Dim message As Func(Of String) = OnMessage("")
        ' Raise invokes the protected OnClick through reflection, which fires the Click handlers
        ' as a user's click would.
        Raise(lic.lbPurchaseNow, "OnClick", EventArgs.Empty)
        Assert.StartsWith("GenoPal Pro - Purchase Unsuccessful." & vbLf, message())
        Assert.True(lic.Visible And lic.cmdExit.Visible)
        lic.Hide()
    End Sub

    <Fact>
    Public Sub InfoLicenseOpensTheSameScreen()
        Dim f As frmPalette = UiHelper.NewWindow()
        Dim trial As Boolean = False
        ' Hiding the modal screen ends it without closing it.
        UiHelper.OnModal(Function(x) TypeOf x Is frmLicense, Sub(l)
                                                                Dim lic As frmLicense = CType(l, frmLicense)
                                                                ' The result is kept in a local, since this lambda
                                                                ' runs inside the modal loop while PerformClick
                                                                ' below is still running.
                                                                trial = lic.cmdTry.Visible And lic.cmdRegister.Visible And lic.cmdExit.Visible
                                                                l.Hide()
                                                            End Sub)
        ' PerformClick returns only after the handler above has hidden the modal licence screen.
        f.menuLicense.PerformClick()
        Assert.True(trial)
        f.Dispose()
    End Sub

End Class
