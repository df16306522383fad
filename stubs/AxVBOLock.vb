' STAND-IN: the trial-lock control (VBOLock ActiveX, hosted as AxVBOLock.AxLockIt), which cannot be
' had here. A plain Control with the members frmLicense calls. It finds no licence file:
' GetTrialStatus answers 0 (not found) and DaysRemaining 0.
Namespace AxVBOLock

    Public Class AxLockIt
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const STATUS_NOTFOUND As Integer = 0

        Public Property OcxState As AxHost.State
        Public Property Hidden As Boolean

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub SetPath(ByVal Path As String)
        End Sub

        Public Sub AntiDump()
        End Sub

        Public Sub EnhSoftIce()
        End Sub

        Public Sub AntiCode(ByVal ShowMessage As Boolean)
        End Sub

        Public Shadows Sub Events(ByVal Enable As Boolean)
        End Sub

        Public Sub UseBios(ByVal Mode As Integer)
        End Sub

        Public Sub SetOrderButton(ByVal Mode As Integer)
        End Sub

        Public Function GetTrialStatus() As Integer
            Return STATUS_NOTFOUND
        End Function

        Public ReadOnly Property DaysRemaining As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

End Namespace
