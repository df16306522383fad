' STAND-IN: the online store and activation service (eWebControl SDK), which cannot be had here.
' Only the members frmLicense calls. It always refuses: no serial number validates, no activation
' succeeds, no purchase goes through, and no update is found.
Namespace eWebControl

    Public Class eWebSDK
        Private Const EWEB_NOT_SUCCESSFUL As Integer = -536870908
        Private Const EWEB_INVALID_SN As Integer = -536543232
        Private Const EWEB_INVALID_ACTVKEY As Integer = -536543231

        Public Function eWeb_ValidateSerialNumber(ByVal SerialNumber As String, ByVal UserName As String, ByVal ExtraData As String, ByVal PublisherKey As String) As Integer
            Return 0
        End Function

        Public Function eWeb_ValidateActivation(ByVal PublisherID As String, ByVal ActivationID As String, ByVal SerialNumber As String) As Integer
            Return EWEB_INVALID_SN
        End Function

        Public Function eWeb_ActivateSerialNumber(ByVal PublisherID As String, ByVal ActivationID As String, ByVal SerialNumber As String, ByVal AskToConnect As Boolean) As Integer
            Return EWEB_INVALID_ACTVKEY
        End Function

        Public Function eWeb_ManualActivateSerialNumber(ByVal PublisherID As String, ByVal ActivationID As String, ByVal SerialNumber As String, ByVal ProductName As String, ByVal ContactInfo As String) As Integer
            Return EWEB_INVALID_ACTVKEY
        End Function

        Public Function eWeb_Purchase(ByVal WebStoreID As String, ByVal SKUID As String, ByVal PreviewID As String, ByVal LayoutID As String, ByVal Param5 As String, ByVal Param6 As String, ByVal Param7 As String, ByVal ActivationID As String, ByVal Param9 As String, ByVal ResultData As eWebResultData) As Integer
            Return EWEB_NOT_SUCCESSFUL
        End Function

        Public Function eWeb_CheckForUpdate(ByVal WebStoreID As String, ByVal SKUID As String, ByVal PreviewID As String, ByVal LayoutID As String, ByVal Param5 As String, ByVal Param6 As String, ByVal Param7 As String, ByVal ActivationID As String, ByVal Param9 As String, ByVal ResultData As eWebResultData) As Integer
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' The order result of a purchase: empty, since no purchase is ever made.
    ''' </summary>
    Public Class eWebResultData
        Public OrderID As String = ""
        Public BillingFirstName As String = ""
        Public BillingLastName As String = ""
        Public BillingEmail As String = ""
        Public BillingCountry As String = ""
        Public BillingCompany As String = ""
        Public OrderLineCount As Integer = 0

        Public Function eWeb_GetOrderItemsByIndex(ByVal Index As Integer, ByRef SKUID As String, ByRef ItemID As String, ByRef ProductName As String, ByRef UserName As String, ByRef SerialNumber As String, ByRef ExtraData As String, ByRef Quantity As String, ByRef ItemData As String, ByRef Price As String) As Boolean
            Return False
        End Function
    End Class

End Namespace
