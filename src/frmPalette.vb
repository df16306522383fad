' Declares part of the palette window as a Windows Forms form: the menu items, panels, buttons and
' label it reaches through WithEvents fields, layout and colour state fields, a set of Image
' fields, and a shared local-app-data path string. Dispose releases the designer's components
' container first, then hands off to the base Form disposal.
Imports System.Runtime.InteropServices
Imports GenoColor
Imports GenoColor.GenoColor
Imports GenoColor.PaletteControl_new

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPalette
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these as WithEvents lets any method with a matching Handles clause attach to the
    ''' control's events automatically whenever the field is assigned, and detach when it is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents menuShowHEX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuShowHSB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuShowCMYK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuGettingStarted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLicense As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCheckForUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuInfo_1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnTopControl As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_r_top As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_l_top As System.Windows.Forms.Panel
    Friend WithEvents menuShowRGB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAlwaysOnTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFile_2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit_2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdMinimize As System.Windows.Forms.Button
    Friend WithEvents lbBottLogo As System.Windows.Forms.Label
    Friend WithEvents menuSortBy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSortByHue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSortBySaturation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSortByBrightness As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSortByR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSortByG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSortByB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMode_Saturated As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMode_DuoColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMode_Standard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuColorBlend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents menuTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit_3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuTheme_Standard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuTheme_Black As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAutoHide As System.Windows.Forms.ToolStripMenuItem

    ' ********************************************************************************************
#Region "Constants, Properties and Declarations"
    Private Const MINWIDTH As Integer = 340
    Private Const MINSWATCHWIDTH As Integer = 130
    ''' <summary>
    ''' Starts as Nothing; any member that uses it relies on it being assigned first.
    ''' </summary>
    Private _gc As GenoColor.GenoColor

    ''' <summary>
    ''' These Integer fields start at zero until assigned, so code reading them before any
    ''' assignment sees zero sizes and positions.
    ''' </summary>
    Private _OriHeight As Integer
    Private _OriWidth As Integer
    Private _newX As Integer
    Private _newY As Integer
    Private _newWidth As Integer
    Private _newHeight As Integer

    ''' <summary>
    ''' Color is a structure, so this field holds Color.Empty rather than Nothing until a colour is
    ''' stored.
    ''' </summary>
    Private _NewColorSelected As Color
    Private _x As Integer   'where the window was grabbed to move it
    Private _y As Integer

    ''' <summary>
    ''' Created by each constructor and used for every colour pick.
    ''' </summary>
    Private fColorPicker As frmColorPicker

    ''' <summary>
    ''' Starts as Nothing, like fColorPicker, until a form instance is assigned.
    ''' </summary>
    Private fLicense As frmLicense

    'Dimensions of window if palette is not visible
    Private nonPaletteHeight, nonPaletteWidth As Integer

    ''' <summary>
    ''' A Graphics object holds an unmanaged drawing surface, and it is not part of the components
    ''' container, so the Dispose override below does not release it.
    ''' </summary>
    Private gWhite As Graphics  'for drawing white

    'remember custom swatch settings from last use
    Private _lastCustomWidth As Integer
    Private _lastCustomHeight As Integer
    Private _lastCustomGap As Integer
    Private _lastCustomRows As Integer
    Private _lastCustomCols As Integer

    ''' <summary>
    ''' Friend access makes these images readable and writable from anywhere in the assembly, not
    ''' only from this form.
    ''' </summary>
    Friend _imgBack As Image
    Friend _imgBackDown As Image
    Friend _imgBackDisabled As Image
    Friend _imgFwd As Image
    Friend _imgFwdDown As Image
    Friend _imgFwdDisabled As Image
    Friend _imgGenerate As Image
    Friend _imgGenerateDown As Image
    Friend _imgEyeDropper As Image
    Friend _imgEyeDropperDown As Image
    Friend _imgMinimize As Image
    Friend _imgMinimizeDown As Image
    Friend _imgClose As Image
    Friend _imgCloseDown As Image
    Friend _imgGenoPal As Image
    Friend _imgFrame_t As Image
    Friend _imgFrame_t_l As Image
    Friend _imgFrame_t_r As Image
    Friend _imgFrame_l As Image
    Friend _imgFrame_r As Image
    Friend _imgFrame_b As Image
    Friend _imgFrame_b_l As Image
    Friend _imgFrame_b_r As Image

    ''' <summary>
    ''' Shared means one value for every instance of this form, and it stays Nothing until some code
    ''' assigns it.
    ''' </summary>
    Public Shared Dir_LocalAppData As String
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call and False when run from the finalizer,
        ' where other managed objects must not be touched. components can be Nothing when the
        ' designer created no component needing a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's window handle and
        ' child controls are released in both cases.
        MyBase.Dispose(disposing)
    End Sub

End Class
