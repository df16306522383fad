''' <summary>
''' Holds the program's fixed texts: name, version and contact strings, the GP_Version value set in
''' VER_DEFINED, and the messages for activation results. All are compile-time constants, so the
''' long messages are joined from literals and vbCr breaks when compiled. frmPalette's About box
''' uses NAME_PROGRAM, VERDETAIL_PROGRAM, NAME_COMPANY_FULL, WEB_PROGRAM and EMAIL_SUPPORT. Its
''' update command opens WEB_PROGRAM, and its help command looks for NAME_MANUAL_PC under the local
''' application-data folder.
''' </summary>
Module modGlobalConst
    'Constants
    Public Const NAME_COMPANY As String = "Dorvevio"  'local website
    Public Const NAME_COMPANY_FULL As String = "Dorvevio Pte Ltd"
    Public Const NAME_PROGRAM As String = "GenoPal Pro" 'local website
    ''' <summary>
    ''' menuGettingStarted looks for this name in the local application-data folder. Its found and
    ''' not-found status texts spell the file name out themselves, so they do not follow a change
    ''' here.
    ''' </summary>
    Public Const NAME_MANUAL_PC As String = "gPpro1.0_User_Manual.pdf"

    Public Const VER_PROGRAM As String = "1.0" 'local website
    Public Const VERDETAIL_PROGRAM As String = "1.0.0.1" 'local website

    ''' <summary>
    ''' A Const can have an enum type; GPPRO1000 is the fourth member of GP_Version, so this holds
    ''' 3.
    ''' </summary>
    Public Const VER_DEFINED As GP_Version = GP_Version.GPPRO1000 'define here for scripting to ease compilation process (program selection)
    '_______________________________________________________________________________________________________________________________

    'Program Links
    Public Const EMAIL_SUPPORT As String = "support@colortools.example"
    Public Const EMAIL_SALES As String = "sales@colortools.example"
    Public Const EMAIL_FEEDBACK As String = "feedback@colortools.example"
    Public Const EMAIL_INFO As String = "info@colortools.example"
    Public Const WEB_PROGRAM As String = "http://www.colortools.example"

    'Activation Msgs
    Public Const DAYS_ACTVGRACE As Integer = 3

    'Activation - Success Msg
    Public Const msgRegistrationSuccessful As String = "Thank you for registering GenoPal Pro!" & vbCr & vbCr & _
     "Feel free to contact us anytime at feedback@colortools.example." & vbCr & _
     "We would love to hear your comments and feedbacks."

    'Activation - Error Msgs
    Public Const errConnectionFailed As String = "[CONNECTION FAILED] Unable to connect to the internet." & _
     vbCr & vbCr & _
     "Please make sure your computer is connected, and your firewall is" & vbCr & _
     "not blocking GenoPal Pro from accessing the internet." & vbCr & vbCr & _
     "For further assistance, contact support@colortools.example and we shall" & vbCr & _
     "get back to you as soon as possible."

    ''' <summary>
    ''' Like the other error texts, this carries its own copy of the support address, so changing
    ''' EMAIL_SUPPORT leaves it as it is.
    ''' </summary>
    Public Const errNoAdministrativeRights As String = "Administrative Rights Required To Proceed." & vbCr & vbCr & _
     "Purchase must be done in an account with Administrator rights." & vbCr & _
     "Please contact us at support@colortools.example if you need" & vbCr & _
     "further clarification. Thank you."


    Public Const errSNInvalid As String = "Registration Details entered are invalid. Please refer to your purchase receipt" & vbCr & _
     "for the correct details, and try again." & vbCr & vbCr & _
     "If problem persists, please contact us at support@colortools.example" & vbCr & _
     " to verify your purchase details."

    Public Const errActvKeyInvalid As String = "Invalid Activation Key. Please contact us at " & vbCr & vbCr & _
     "support@colortools.example for prompt assistance."

    Public Const errSNBlacklisted As String = "Serial Number entered has been black-listed from further activation." & _
     vbCr & vbCr & _
     "Please contact us at support@colortools.example for prompt assistance."

    Public Const errActvLimitMet As String = "Serial Number entered has met its activations limit allowed" & vbCr & _
     "for the number of license(s) purchased." & vbCr & vbCr & _
     "Please contact us at support@colortools.example for prompt assistance."


#Region "Enum"

    ''' <summary>
    ''' Members take the implicit values 0 to 3 in the order listed.
    ''' </summary>
    Public Enum GP_Version
        GP2500
        GP2510
        GP3000
        GPPRO1000
    End Enum

#End Region

End Module
