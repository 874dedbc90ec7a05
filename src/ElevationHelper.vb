Imports System.Runtime.InteropServices

Partial Public NotInheritable Class ElevationHelper

    <DllImport("kernel32.dll", EntryPoint:="GetCurrentProcess")>
    Private Shared Function GetCurrentProcess() As IntPtr
    End Function

    <DllImport("advapi32.dll", EntryPoint:="OpenProcessToken", SetLastError:=True)>
    Private Shared Function OpenProcessToken(ByVal processHandle As IntPtr, ByVal desiredAccess As UInteger, ByRef tokenHandle As IntPtr) As Boolean
    End Function

    <DllImport("advapi32.dll", EntryPoint:="GetTokenInformation", SetLastError:=True)>
    Private Shared Function GetTokenInformation(ByVal tokenHandle As IntPtr, ByVal tokenInfoClass As TokenInformationClass, ByVal tokenInformation As IntPtr, ByVal tokenInfoLength As Integer, ByRef returnLength As UInteger) As Boolean
    End Function

    Public Shared Function IsAdministrator() As Boolean
        Return My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
    End Function

    Public Shared Function IsElevated() As Boolean
        Dim result As Boolean
        Dim buffer As IntPtr
        Dim isAdmin As Boolean = IsAdministrator()
        Dim elevation As ElevationType
        Dim tokenHandle As IntPtr
        Dim returnLength As UInteger
        If isAdmin Then
            result = True
        ElseIf Environment.OSVersion.Version.Major > 5 Then
            Try
                buffer = Marshal.AllocHGlobal(4)
                OpenProcessToken(GetCurrentProcess(), 8UI, tokenHandle)
                GetTokenInformation(tokenHandle, TokenInformationClass.TokenElevationType, buffer, 4, returnLength)
                elevation = CType(Marshal.ReadInt32(buffer), ElevationType)
                Marshal.FreeHGlobal(buffer)
                result = elevation = ElevationType.TokenElevationTypeLimited OrElse elevation = ElevationType.TokenElevationTypeFull
            Catch ex As Exception
                result = False
            End Try
        Else
            result = isAdmin
        End If
        Return result
    End Function

    Public Shared Function IsElevatedNonAdmin() As Boolean
        Return IsElevated() And Not IsAdministrator()
    End Function

End Class
