' Stand-in for the SECURELIC licensing library, which cannot be had here.
' It always refuses: Register and Acquire throw, no key is made, and nothing lets a licence pass.
Imports System.Security.Cryptography
Imports System.Text

Public Class Globals
    Public Function NewInstance() As IActiveLock
        Return New ActiveLock
    End Function
End Class

Public Class ActiveLockEventNotifier
    Public Event ValidateValue(ByRef Value As String)
End Class

Public Interface IActiveLock
    Enum ALLicenseKeyTypes
        alsShortKeyMD5
    End Enum
    Enum ALTrialTypes
        trialDays
    End Enum
    Enum ALLockTypes
        lockNone
    End Enum
    Enum ALLicenseFileTypes
        alsLicenseFilePlain
    End Enum
    Enum LicStoreType
        alsFile
    End Enum
    Property SoftwareName As String
    Property SoftwareVersion As String
    Property SoftwarePassword As String
    Property LicenseKeyType As ALLicenseKeyTypes
    Property TrialType As ALTrialTypes
    Property TrialLength As Integer
    Property SoftwareCode As String
    Property LockType As ALLockTypes
    Property LicenseFileType As ALLicenseFileTypes
    Property KeyStoreType As LicStoreType
    Property KeyStorePath As String
    ReadOnly Property EventNotifier As ActiveLockEventNotifier
    Sub Init(ByVal AppPath As String, ByRef AutoRegisterKey As String)
    Sub Acquire(ByRef strMsg As String, ByRef strRemainingTrialDays As String, ByRef strRemainingTrialRuns As String, ByRef strTrialLength As String, ByRef strUsedDays As String, ByRef strExpirationDate As String, ByRef strRegisteredUser As String, ByRef strRegisteredLevel As String, ByRef strLicenseClass As String, ByRef strMaxCount As String, ByRef strLicenseFileType As String, ByVal strLicenseType As Object)
    Function InstallationCode(ByVal User As Object, ByVal Lic As Object) As String
    Sub Register(ByVal LibKey As String, ByVal User As String)
End Interface

Public Class ActiveLock
    Implements IActiveLock

    Public Property SoftwareName As String Implements IActiveLock.SoftwareName
    Public Property SoftwareVersion As String Implements IActiveLock.SoftwareVersion
    Public Property SoftwarePassword As String Implements IActiveLock.SoftwarePassword
    Public Property LicenseKeyType As IActiveLock.ALLicenseKeyTypes Implements IActiveLock.LicenseKeyType
    Public Property TrialType As IActiveLock.ALTrialTypes Implements IActiveLock.TrialType
    Public Property TrialLength As Integer Implements IActiveLock.TrialLength
    Public Property SoftwareCode As String Implements IActiveLock.SoftwareCode
    Public Property LockType As IActiveLock.ALLockTypes Implements IActiveLock.LockType
    Public Property LicenseFileType As IActiveLock.ALLicenseFileTypes Implements IActiveLock.LicenseFileType
    Public Property KeyStoreType As IActiveLock.LicStoreType Implements IActiveLock.KeyStoreType
    Public Property KeyStorePath As String Implements IActiveLock.KeyStorePath
    Public ReadOnly Property EventNotifier As New ActiveLockEventNotifier Implements IActiveLock.EventNotifier

    Public Sub Init(ByVal AppPath As String, ByRef AutoRegisterKey As String) Implements IActiveLock.Init
    End Sub

    Public Sub Acquire(ByRef strMsg As String, ByRef strRemainingTrialDays As String, ByRef strRemainingTrialRuns As String, ByRef strTrialLength As String, ByRef strUsedDays As String, ByRef strExpirationDate As String, ByRef strRegisteredUser As String, ByRef strRegisteredLevel As String, ByRef strLicenseClass As String, ByRef strMaxCount As String, ByRef strLicenseFileType As String, ByVal strLicenseType As Object) Implements IActiveLock.Acquire
        Throw New Exception("No licence and no trial is granted.")
    End Sub

    Public Function InstallationCode(ByVal User As Object, ByVal Lic As Object) As String Implements IActiveLock.InstallationCode
        Dim hash() As Byte = MD5.Create.ComputeHash(Encoding.UTF8.GetBytes(SoftwareName & "|" & SoftwareVersion & "|" & Environment.MachineName))
        Return BitConverter.ToString(hash).Replace("-", "")
    End Function

    Public Sub Register(ByVal LibKey As String, ByVal User As String) Implements IActiveLock.Register
        Throw New Exception("The key is refused.")
    End Sub
End Class
