Imports Microsoft.VisualBasic

Friend Class SubscriptionInfo
    Private _LicenseNumber As Integer
    Private _ValidProduct As Boolean
    Public ReadOnly Property IsCurrent As Boolean
        Get
            If RegistrationCode.Length = 0 And LicenseNumber = 0 Then
                Return False
            ElseIf LicenseNumber <> 0 Then
                Return ValidProduct
            ElseIf TurboLawCode.extractDateFromCode(RegistrationCode) < Date.Today Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    Public Property LicenseNumber As Integer
        Get
            Return _LicenseNumber
        End Get
        Set(ByVal value As Integer)
            _LicenseNumber = value
        End Set
    End Property

    Public Property ValidProduct As Boolean
        Get
            Return _ValidProduct
        End Get
        Set(ByVal value As Boolean)
            _ValidProduct = value
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets the registration code.
    ''' </summary>
    ''' <value>The registration code.</value>
    ''' <returns>Text String</returns>
    Public Property RegistrationCode() As String
        Get
            Return m_RegistrationCode
        End Get
        Set(value As String)
            m_RegistrationCode = value
        End Set
    End Property
    ''' <summary>
    ''' The registration code
    ''' </summary>
    Private m_RegistrationCode As String = String.Empty

    ''' <summary>
    ''' Gets or sets the key number.
    ''' </summary>
    ''' <value>The key number.</value>
    ''' <returns>text string</returns>
    Public Property KeyNumber() As String
        Get
            Return m_KeyNumber
        End Get
        Set(value As String)
            m_KeyNumber = value
        End Set
    End Property
    ''' <summary>
    ''' The key number
    ''' </summary>
    Private m_KeyNumber As String = String.Empty

    ''' <summary>
    ''' Gets or sets the status text.
    ''' </summary>
    ''' <value>The status text.</value>
    ''' <returns>Text string</returns>
    Public Property StatusText() As String
        Get
            Return m_statusText
        End Get
        Set(ByVal value As String)
            m_statusText = value
        End Set
    End Property
    Private m_statusText As String = String.Empty

    ''' <summary>
    ''' Gets or sets the status caption.
    ''' </summary>
    ''' <value>The status caption.</value>
    ''' <returns>Text string</returns>
    Public Property StatusCaption() As String
        Get
            Return m_statusCaption
        End Get
        Set(ByVal value As String)
            m_statusCaption = value
        End Set
    End Property
    Private m_statusCaption As String = String.Empty

    ''' <summary>
    ''' Gets the expire date.
    ''' </summary>
    ''' <value>The expire date.</value>
    ''' <returns>Date</returns>
    Public ReadOnly Property ExpireDate As Date
        Get
            Return TurboLawCode.extractDateFromCode(RegistrationCode)
        End Get
    End Property


    ''' <summary>
    ''' Determines whether this instance is code valid.
    ''' </summary>
    ''' <returns>Boolean T/F</returns>
    Public Function IsCodeValid() As Boolean
        If KeyNumber.Length = 0 Or IsNumeric(KeyNumber) = False Then Return False
        If RegistrationCode.Length = 0 Then Return False
        Dim myTest As Boolean = TurboLawCode.verifyCode(RegistrationCode, CInt(KeyNumber))
        If myTest = False Then
            StatusText = "The TurboLaw registration code entered on this computer is not valid." & vbNewLine & "Updates will be unavailable until you properly register TurboLaw."
            StatusCaption = "Invalid Registration"
        End If
        Return myTest
    End Function


    Public Sub New()
        'default
    End Sub

    Public Sub New(ByVal theExpireDate As Date)
        If KeyNumber.Length = 0 Then KeyNumber = TurboLawCode.createKey()
        Me.RegistrationCode = TurboLawCode.createCode(CStr(DatePart(DateInterval.Year, theExpireDate)), CStr(DatePart(DateInterval.Month, theExpireDate)), CStr(DatePart(DateInterval.Day, theExpireDate)), Me.KeyNumber)
    End Sub
End Class
