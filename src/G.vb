''' <summary>
''' Holds state shared across the program: a demo flag, the licensing object, and string fields for
''' licence details.
''' </summary>
Module G
    Public demo As Boolean
    Public al As SECURELIC.IActiveLock
    Public sMsg, sRemainingTrialDays, sRemainingTrialRuns, sTrialLength, sUsedDays, sExpirationDate As String
    Public sRegisteredUser, sRegisteredLevel, sLicenseClass, sMaxCount, sLicenseFileType As String
End Module
