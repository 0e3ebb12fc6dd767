' Declares the native functions of ZNetAdv.dll for this program: device search over UDP, reading
' and writing device configuration over UDP or through a TCP login, and reading analog and digital
' I/O by an Integer handle. The search, login and config calls pass device address, MAC, password
' and device type on each call. The GetAD, GetIO, SetIODir, SetIOLevel and TCPUninit calls take a
' handle instead.
Option Strict Off
Option Explicit On

Module Module1
	''' <summary>
	''' These use the Declare defaults, so each ByVal String is marshaled as an ANSI string and each
	''' Integer maps to a 32-bit native int.
	''' </summary>
	Public Declare Function ZN_SearchAll Lib "ZNetAdv.dll" () As Integer
	Public Declare Function ZN_Search Lib "ZNetAdv.dll" (ByVal szip As String) As Integer
	''' <summary>
	''' Each ByRef Byte here passes the address of a caller-owned byte for the library to write
	''' into, and tcpport comes back through a ByRef Integer.
	''' </summary>
	Public Declare Function ZN_GetSearchDev Lib "ZNetAdv.dll" (ByRef szip As Byte, ByRef szver As Byte, ByRef szmac As Byte, ByRef devtype As Byte, ByRef ipmode As Byte, ByRef tcpport As Integer) As Integer
	Public Declare Function ZN_GetDevInfoUDPbyIP Lib "ZNetAdv.dll" (ByVal szip As String, ByVal devtype As Byte) As Integer
	Public Declare Function ZN_GetDevConfigUDP Lib "ZNetAdv.dll" (ByVal szname As String, ByRef szval As Byte) As Integer
	Public Declare Function ZN_GetDevInfoUDPbyMACAndIP Lib "ZNetAdv.dll" (ByVal szmac As String, ByVal szip As String, ByVal devtype As Byte) As Integer
	Public Declare Function ZN_ResetModifyConfigUDP Lib "ZNetAdv.dll" () As Integer
	Public Declare Function ZN_SetModifyConfigUDP Lib "ZNetAdv.dll" (ByVal szname As String, ByVal szval As String) As Integer
	Public Declare Function ZN_ModifyDevUDPbyIP Lib "ZNetAdv.dll" (ByVal szip As String, ByVal szpwd As String, ByVal devtype As Byte) As Integer
	Public Declare Function ZN_ModifyDevUDPbyMACAndIP Lib "ZNetAdv.dll" (ByVal szmac As String, ByVal szip As String, ByVal szpwd As String, ByVal devtype As Byte) As Integer
	Public Declare Function ZN_LoginTCP Lib "ZNetAdv.dll" (ByVal devtype As Byte, ByVal szip As String, ByVal port As Integer, ByVal szpwd As String) As Integer
	''' <summary>
	''' The config, reset and exit TCP calls take no device address, so the device they act on is
	''' kept inside the library between calls.
	''' </summary>
	Public Declare Function ZN_GetDevConfigTCP Lib "ZNetAdv.dll" (ByVal szname As String, ByRef szval As Byte) As Integer
	Public Declare Function ZN_ModifyDevConfigTCP Lib "ZNetAdv.dll" (ByVal szname As String, ByVal szval As String) As Integer
	Public Declare Function ZN_ResetDevTCP Lib "ZNetAdv.dll" () As Integer
	Public Declare Function ZN_ExitTCP Lib "ZNetAdv.dll" () As Integer
	Public Declare Function ZN_SendCmd Lib "ZNetAdv.dll" (ByVal devtype As Byte, ByVal szip As String, ByVal port As Integer, ByVal szname As String, ByVal szval As String, ByVal budp As Byte) As Integer
	''' <summary>
	''' The address is taken as a ByRef Byte, not a String, so the caller supplies the byte storage
	''' itself.
	''' </summary>
	Public Declare Function ZN_TCPInit Lib "ZNetAdv.dll" (ByRef szip As Byte, ByVal port As Integer) As Integer
	''' <summary>
	''' Readings come back through the ByRef outputs rather than the return value.
	''' </summary>
	Public Declare Function ZN_GetAD Lib "ZNetAdv.dll" (ByVal handle As Integer, ByRef padc0 As Integer, ByRef padc1 As Integer) As Integer
	Public Declare Function ZN_GetIO Lib "ZNetAdv.dll" (ByVal handle As Integer, ByRef pdirection As Byte, ByRef pelevel As Byte) As Integer
	Public Declare Function ZN_SetIODir Lib "ZNetAdv.dll" (ByVal hand As Integer, ByVal dir_Renamed As Byte) As Integer
	Public Declare Function ZN_SetIOLevel Lib "ZNetAdv.dll" (ByVal hand As Integer) As Integer
	Public Declare Function ZN_TCPUninit Lib "ZNetAdv.dll" (ByVal hand As Integer) As Integer
End Module
