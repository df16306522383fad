' Declares the run-time palette and slider controls and swaps the undo and redo buttons'
' background images on mouse entry.
Partial Public Class frmPalette
    Inherits System.Windows.Forms.Form

#Region "Controls created in code"

''' <summary>
''' WithEvents lets Handles clauses in this class receive these controls' events.
''' </summary>
Private WithEvents _palette As GenoColor.PaletteControl_new

Private WithEvents sldC As ctlSlider
Private WithEvents sldL As ctlSlider

#End Region

    Private Sub cmdUndo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUndo.MouseEnter
        cmdUndo.BackgroundImage = _imgBackDown
    End Sub


    Private Sub cmdRedo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRedo.MouseEnter
        cmdRedo.BackgroundImage = _imgFwdDown
    End Sub

End Class
