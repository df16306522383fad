Imports System.Linq

''' <summary>
''' Drives the program's windows from tests: modal dialogs and message boxes are answered from a
''' WinForms timer started before the call that opens them.
''' </summary>
Friend Module UiHelper

    Friend ReadOnly DataDir As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\GenoPal Pro\1.0"

    ''' <summary>
    ''' Runs act once on the first open form that matches, then stops.
    ''' </summary>
    Friend Sub OnModal(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                               If f IsNot Nothing Then
                                   t.Stop()
                                   act(f)
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Clicks the button whose text, without its mnemonic ampersand, is text.
    ''' </summary>
    Friend Sub ClickButton(ByVal f As Form, ByVal text As String)
        AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Private Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>
    ''' Starts a test as the program starts: with the Windows principal that its application
    ''' framework sets (AuthenticationMode.Windows), and with no saved settings.
    ''' </summary>
    Friend Sub ResetSettings()
        ' libgdiplus is not thread-safe: the fonts of the windows that earlier tests left behind are
        ' finalized here, while this thread waits, not on the finalizer thread during a test.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Threading.Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        For Each name As String In {"Conf.ini", "color.txt"}
            If File.Exists(DataDir & "\" & name) Then File.Delete(DataDir & "\" & name)
        Next
    End Sub

    Friend Function NewWindow() As frmPalette
        Dim f As New frmPalette(False)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

End Module
