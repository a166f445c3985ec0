' Wraps reads and writes of string and DWORD values under HKEY_CURRENT_USER and turns every
' exception into a plain result: False for writes, and an empty string or 0 for reads.
Imports Microsoft.Win32
Namespace JBK_PC
Module basOpeReg
	'-------------------------------------------------------------------
	'   機能    : レジストリ操作の機能を持つサブユーティン
	'-------------------------------------------------------------------
	Public Function SetRegValue(ByVal strSubKey As String, ByVal strName As String, ByVal strValue As String)

		Try
			Dim regkey As RegistryKey
			' CreateSubKey opens the key or creates it, along with any missing parents, so writing
			' needs no prior setup.
			regkey = Registry.CurrentUser.CreateSubKey(strSubKey)
			regkey.SetValue(strName, strValue)
			regkey.Close()
			Return True
		Catch ex As Exception
			Return False
		End Try

	End Function
	'-------------------------------------------------------------------
	'   機能    : レジストリ操作の機能を持つサブユーティン
	'-------------------------------------------------------------------
	Public Function SetRegWORD(ByVal strSubKey As String, ByVal strName As String, ByVal srcData As Integer)

		Try
			Dim regkey As RegistryKey
			regkey = Registry.CurrentUser.CreateSubKey(strSubKey)
			regkey.SetValue(strName, srcData, RegistryValueKind.DWord)
			regkey.Close()
			Return True
		Catch ex As Exception
			Return False
		End Try

	End Function

	'-------------------------------------------------------------------
	'   機能    : レジストリ操作の機能を持つサブユーティン
	'-------------------------------------------------------------------
	Public Function GetRegValue(ByVal strSubKey As String, ByVal strName As String) As String

		Try
			Dim regkey As RegistryKey

			regkey = Registry.CurrentUser.OpenSubKey(strSubKey)
			' A missing subkey makes OpenSubKey return Nothing, so GetValue throws and the Catch
			' returns an empty string; a missing value name gives Nothing instead.
			GetRegValue = regkey.GetValue(strName)
			regkey.Close()
		Catch ex As Exception
			Return ""
		End Try

	End Function
	'-------------------------------------------------------------------
	'   機能    : レジストリ操作の機能を持つサブユーティン
	'-------------------------------------------------------------------
	Public Function GetRegWORD(ByVal strSubKey As String, ByVal strName As String) As Integer

		Try
			Dim regkey As RegistryKey

			regkey = Registry.CurrentUser.OpenSubKey(strSubKey)
			' The stored object is converted to Integer. A missing value converts to 0, and text
			' that is not a number throws and returns 0 through the Catch.
			GetRegWORD = regkey.GetValue(strName)
			regkey.Close()
		Catch ex As Exception
			Return 0
		End Try

	End Function
End Module
End Namespace
