''' <summary>
''' The functions of the licence library cryp2007.dll that Form1 calls besides its own Declares.
''' </summary>
Module CRYPTO
    ''' <summary>
    ''' With no Ansi, Unicode or Auto keyword, each Declare here marshals its String argument as
    ''' ANSI text, and Short maps to a 16-bit integer both ways, so every result comes back as a
    ''' 16-bit code for the caller to compare.
    ''' </summary>
    Public Declare Function SetGlobals Lib "cryp2007.dll" (ByVal ver As Short, ByVal code As String) As Short
    Public Declare Function SetTrialSettings Lib "cryp2007.dll" (ByVal code2 As Short, ByVal code3 As Short, ByVal code4 As Short, ByVal transfer As Short) As Short
    Public Declare Function SetModuleMask Lib "cryp2007.dll" (ByVal mask As Short) As Short
    ''' <summary>
    ''' LicenseCheck, IsLicensed, CheckActivationCode and SetTransferCode all take the same transfer
    ''' argument.
    ''' </summary>
    Public Declare Function LicenseCheck Lib "cryp2007.dll" (ByVal transfer As Short) As Short
    Public Declare Function IsLicensed Lib "cryp2007.dll" (ByVal transfer As Short) As Short
    Public Declare Function ResetControlFile Lib "cryp2007.dll" () As Short
    Public Declare Function UsersCheck Lib "cryp2007.dll" () As Short
    Public Declare Function CheckActivationCode Lib "cryp2007.dll" (ByVal transfer As Short) As Short
    Public Declare Function GetRuns Lib "cryp2007.dll" () As Short
    Public Declare Function SetTransferCode Lib "cryp2007.dll" (ByVal transfer As Short) As Short
End Module
