''' <summary>
''' Holds a user's registration details (callsign, names, email, hash and registered flag) as plain
''' get/set properties with no checks. ReadValues loads them from the Visual Basic application
''' settings store under "PSKExpress"/"Registration", and SaveValues writes them back under the same
''' keys, so the two must be kept in step.
''' </summary>
Public Class clsRegistration
    Private m_registered As Boolean
    Private m_callsign As String
    Private m_firstname As String
    Private m_lastname As String
    Private m_hash As String
    Private m_email As String

    Public Property Registered() As Boolean
        Get
            Return m_registered
        End Get
        Set(ByVal value As Boolean)
            m_registered = value
        End Set
    End Property

    Public Property Callsign() As String
        Get
            Return m_callsign
        End Get
        Set(ByVal value As String)
            m_callsign = value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return m_firstname
        End Get
        Set(ByVal value As String)
            m_firstname = value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return m_lastname
        End Get
        Set(ByVal value As String)
            m_lastname = value
        End Set
    End Property

    Public Property Hash() As String
        Get
            Return m_hash
        End Get
        Set(ByVal value As String)
            m_hash = value
        End Set
    End Property

    Public Property EmailAddress() As String
        Get
            Return m_email
        End Get
        Set(ByVal value As String)
            m_email = value
        End Set
    End Property

    ''' <summary>
    ''' Any key that is missing comes back as "", so a first run gives blank fields.
    ''' </summary>
    Public Sub ReadValues()
        m_callsign = GetSetting("PSKExpress", "Registration", "Callsign", "")
        m_firstname = GetSetting("PSKExpress", "Registration", "FirstName", "")
        m_lastname = GetSetting("PSKExpress", "Registration", "LastName", "")
        m_email = GetSetting("PSKExpress", "Registration", "EmailAddress", "")
        m_hash = GetSetting("PSKExpress", "Registration", "Hash", "")
        ' The flag is stored as CStr text ("True" or "False") and missing defaults to "False";
        ' text that CBool cannot convert throws InvalidCastException.
        m_registered = CBool(GetSetting("PSKExpress", "Registration", "IsRegistered", CStr(False)))
    End Sub

    Public Sub SaveValues()
        SaveSetting("PSKExpress", "Registration", "Callsign", m_callsign)
        SaveSetting("PSKExpress", "Registration", "FirstName", m_firstname)
        SaveSetting("PSKExpress", "Registration", "LastName", m_lastname)
        SaveSetting("PSKExpress", "Registration", "EmailAddress", m_email)
        SaveSetting("PSKExpress", "Registration", "Hash", m_hash)
        ' Written in the same text form that CBool reads back in ReadValues.
        SaveSetting("PSKExpress", "Registration", "IsRegistered", CStr(m_registered))
    End Sub

End Class
