Imports System.Management

Namespace WIC.Security
Public Class SecurityCredentialsFactory

    Public Const SecurityCredentialsAppSetting As String = "SecurityCredentials"

#Region " Static Factory Methods "

    Public Shared Function Create() As ISecurityCredentials
        Dim sc As ISecurityCredentials = Nothing

        ' Create returns Nothing when the setting matches neither credentials type.
        Select Case GetSecurityCredentialsSetting()

            Case SecurityCredentialsTypeEnum.sctBasic
                sc = New SecurityCredentials()

            Case SecurityCredentialsTypeEnum.sctMacAddress
                sc = New MacSecurityCredentials()
                ' The cast is needed because sc is typed as the interface, which has no
                ' MacAddress.
                DirectCast(sc, MacSecurityCredentials).MacAddress = GetMacAddress()

        End Select

        Return sc

    End Function

    Public Shared Function Create(ByVal userName As String, ByVal password As String) As ISecurityCredentials
        Dim sc As ISecurityCredentials

        Select Case GetSecurityCredentialsSetting()

            Case SecurityCredentialsTypeEnum.sctBasic
                sc = New SecurityCredentials(userName, password)

            Case SecurityCredentialsTypeEnum.sctMacAddress
                sc = New MacSecurityCredentials(userName, password, GetMacAddress)

            Case Else
                sc = Nothing

        End Select

        Return sc

    End Function

#End Region

    'Get the security credentials setting from the application settings
    Public Shared Function GetSecurityCredentialsSetting() As SecurityCredentialsTypeEnum
        Dim settings As WIC.Common.SessionSettings = WIC.Common.SessionSettings.Load()
        ' Enum.Parse is case-sensitive. A setting that is empty or names no
        ' SecurityCredentialsTypeEnum member throws instead of falling back to a default.
        Return CType([Enum].Parse(GetType(SecurityCredentialsTypeEnum), settings.SecurityCredentials), SecurityCredentialsTypeEnum)
    End Function

    Private Shared Function GetMacAddress() As String
        Dim macAddr As String = String.Empty

        'Get the WMI MAC address of an IP-enabled network adapter.
        'This is used simply as a machine identifier to further secure host access to the RALRIVEL system.
        'Note: the OS may block access to the Network Adapter info so may not return the MacAddress on some systems
        'if that information is not available.  Therefore, the Mac address is not used to actually validate a machine
        'or prevent use in that case.
        Dim objMgmtClass As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim objMgmtObj As ManagementObject
        Dim objMgmtCol As ManagementObjectCollection = objMgmtClass.GetInstances
        ' If several adapters are IP-enabled, the last one enumerated wins. With none, the result
        ' is an empty string.
        For Each objMgmtObj In objMgmtCol
            If Convert.ToBoolean(objMgmtObj("IPEnabled")) Then
                macAddr = objMgmtObj("MacAddress").ToString
            End If
            objMgmtObj.Dispose()
        Next
        objMgmtCol.Dispose()
        objMgmtClass.Dispose()
        objMgmtClass = Nothing
        objMgmtObj = Nothing
        objMgmtCol = Nothing

        Return macAddr
    End Function

End Class
End Namespace
