''' <summary>
''' Wraps the five registry hives behind one enum so callers can read, write and delete values and
''' subkeys by hive, subkey path and name. Each method first maps the KeyType to a hive with Select
''' Case, then opens the subkey, acts, and closes it. Absence or failure comes back as Nothing or
''' False instead of an exception, apart from the registry calls that the delete methods leave
''' unguarded. MyRegiste is separate: it turns a registration number into a code string.
''' </summary>
Public Class Registry_Operator
	''' <summary>
	''' These numbers only pick a branch in the Select Case blocks and are never passed to the
	''' registry API, so any value outside these five makes every method return Nothing or False.
	''' </summary>
	Public Enum KeyType As Long
		LocalMachine = 0
		CurrentConfig = 1
		CurrentUser = 2
		Users = 3
		ClassesRoot = 4
	End Enum

	''' <summary>
	''' read a value
	''' </summary>
	''' <param name="_SubKey">branch</param>
	''' <param name="_SubString">bottom returns</param>
	''' <param name="_Name">value key</param>
	Public Function Read(ByVal _SubKey As Registry_Operator.KeyType, _
	ByVal _SubString As String, _
	ByVal _Name As String) As String
		Dim _KeyRegistry As Microsoft.Win32.RegistryKey
		Select Case _SubKey
			Case KeyType.LocalMachine
				_KeyRegistry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_SubString)
			Case KeyType.ClassesRoot
				_KeyRegistry = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(_SubString)
			Case KeyType.CurrentUser
				_KeyRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(_SubString)
			Case KeyType.Users
				_KeyRegistry = Microsoft.Win32.Registry.Users.OpenSubKey(_SubString)
			Case KeyType.CurrentConfig
				_KeyRegistry = Microsoft.Win32.Registry.CurrentConfig.OpenSubKey(_SubString)
		End Select
		If _KeyRegistry Is Nothing Then Return Nothing
		Dim _Value As Object
		' "nothing" marks a missing value, so a value stored as that exact text is also reported
		' as Nothing. A value of another kind, such as a number, comes back as Convert.ToString
		' gives it.
		_Value = _KeyRegistry.GetValue(_Name, "nothing")
		_KeyRegistry.Close()
		If "nothing".Equals(_Value) Then Return Nothing
		Return Convert.ToString(_Value)
	End Function

	''' <summary>
	''' write
	''' </summary>
	''' <param name="_SubKey">branch</param>
	''' <param name="_SubString">bottom returns</param>
	''' <param name="_Name">Value Key</param>
	''' <param name="_Value">Value</param>
	''' <returns>Successful or Failure</returns>
	Public Function Write(ByVal _SubKey As Registry_Operator.KeyType, _
	ByVal _SubString As String, _
	ByVal _Name As String, _
	ByVal _Value As Object) As Boolean
		Dim Key As Microsoft.Win32.RegistryKey
		Select Case _SubKey
			Case KeyType.LocalMachine
				Try
					' The key is opened writable so SetValue is allowed, and CreateSubKey builds a
					' missing path including intermediate levels. Any failure, such as lacking
					' rights to the hive, is caught and reported as False, and the other four
					' cases repeat this pattern.
					Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_SubString, True)
					If Key Is Nothing Then Key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(_SubString)
					Key.SetValue(_Name, _Value)
					Key.Close()
					Return True
				Catch ex As Exception
					Return False
				End Try
			Case KeyType.ClassesRoot
				Try
					Key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(_SubString, True)
					If Key Is Nothing Then Key = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(_SubString)
					Key.SetValue(_Name, _Value)
					Key.Close()
					Return True
				Catch ex As Exception
					Return False
				End Try
			Case KeyType.CurrentUser
				Try
					Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(_SubString, True)
					If Key Is Nothing Then Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(_SubString)
					Key.SetValue(_Name, _Value)
					Key.Close()
					Return True
				Catch ex As Exception
					Return False
				End Try
			Case KeyType.Users
				Try
					Key = Microsoft.Win32.Registry.Users.OpenSubKey(_SubString, True)
					If Key Is Nothing Then Key = Microsoft.Win32.Registry.Users.CreateSubKey(_SubString)
					Key.SetValue(_Name, _Value)
					Key.Close()
					Return True
				Catch ex As Exception
					Return False
				End Try
			Case KeyType.CurrentConfig
				Try
					Key = Microsoft.Win32.Registry.CurrentConfig.OpenSubKey(_SubString, True)
					If Key Is Nothing Then Key = Microsoft.Win32.Registry.CurrentConfig.CreateSubKey(_SubString)
					Key.SetValue(_Name, _Value)
					Key.Close()
					Return True
				Catch ex As Exception
					Return False
				End Try
		End Select
	End Function

	''' <summary>
	''' delete value
	''' </summary>
	''' <param name="_SubKey">branch</param>
	''' <param name="_SubString">bottom returns</param>
	''' <param name="_Name">Value Key</param>
	''' <returns>Successful or Failure</returns>
	Public Function DeleteValue(ByVal _SubKey As Registry_Operator.KeyType, _
	ByVal _SubString As String, _
	ByVal _Name As String) As Boolean
		Dim Key As Microsoft.Win32.RegistryKey
		Dim _Value As Object
		Select Case _SubKey
			Case KeyType.LocalMachine
				Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_SubString, True)
			Case KeyType.ClassesRoot
				Key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(_SubString, True)
			Case KeyType.CurrentUser
				Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(_SubString, True)
			Case KeyType.Users
				Key = Microsoft.Win32.Registry.Users.OpenSubKey(_SubString, True)
			Case KeyType.CurrentConfig
				Key = Microsoft.Win32.Registry.CurrentConfig.OpenSubKey(_SubString, True)
		End Select
		If Not (Key Is Nothing) Then
			' The same sentinel as in Read tests for existence, so a missing value, or one whose
			' data is exactly "nothing", returns False and is left in place.
			_Value = Key.GetValue(_Name, "nothing")
			If "nothing".Equals(_Value) Then Key.Close() : Return False
			Key.DeleteValue(_Name)
			Key.Close()
			Return True
		End If
		Return False
	End Function
	''' <summary>
	''' delete sub key
	''' </summary>
	''' <param name="_SubKey">branch</param>
	''' <param name="_SubString">bottom return</param>
	''' <param name="_Name">return name</param>
	''' <returns>Successful or Failure</returns>
	Public Function DeleteSubKey(ByVal _SubKey As Registry_Operator.KeyType, _
	ByVal _SubString As String, _
	ByVal _Name As String) As Boolean
		Dim Key As Microsoft.Win32.RegistryKey
		Select Case _SubKey
			Case KeyType.LocalMachine
				Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_SubString, True)
				' This read-only open only probes that the child exists, and False is returned
				' before any delete if it does not. The writable parent opened just before is what
				' performs the delete.
				If Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_SubString & "\\" & _Name) Is Nothing Then Return False
			Case KeyType.ClassesRoot
				Key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(_SubString, True)
				If Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(_SubString & "\\" & _Name) Is Nothing Then Return False
			Case KeyType.CurrentUser
				Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(_SubString, True)
				If Microsoft.Win32.Registry.CurrentUser.OpenSubKey(_SubString & "\\" & _Name) Is Nothing Then Return False
			Case KeyType.Users
				Key = Microsoft.Win32.Registry.Users.OpenSubKey(_SubString, True)
				If Microsoft.Win32.Registry.Users.OpenSubKey(_SubString & "\\" & _Name) Is Nothing Then Return False
			Case KeyType.CurrentConfig
				Key = Microsoft.Win32.Registry.CurrentConfig.OpenSubKey(_SubString, True)
				If Microsoft.Win32.Registry.CurrentConfig.OpenSubKey(_SubString & "\\" & _Name) Is Nothing Then Return False
		End Select
		' RegistryKey.DeleteSubKey throws when the child still has subkeys of its own, and that
		' exception is not caught here, so it reaches the caller.
		If Not (Key Is Nothing) Then
			Key.DeleteSubKey(_Name)
			Return True
		End If
		Return False
	End Function
End Class

''' <summary>
''' Derives an uppercase code from the registration number given to the constructor, two output
''' characters per input character, so the code is twice the trimmed length.
''' </summary>
Public Class MyRegiste
	Private _ddno As String
	Private _ma As String

	Sub New(ByVal DDno As String)
		_ddno = DDno
	End Sub

	Friend Function GetMa() As String
		Dim ma As String
		Try
			' An empty or all-space number skips the block and the function ends without a Return,
			' giving Nothing, while a Nothing number makes Trim throw, which the Catch turns into
			' an empty string.
			If _ddno.Trim.Length > 0 Then
				Dim s As String = _ddno.Trim
				'将注册编号的每一位都取出来转换为ASCII码
				Dim a(s.Length - 1) As String                    'ASCII码发生器
				Dim t(s.Length - 1, 1) As String                 '转换后的阿拉伯字母和数字发生器
				Dim i As Short
				For i = 0 To s.Length - 1
					a(i) = s.Substring(i, 1)
					' Asc gives the character code, stored back as decimal text, and codes above
					' 100 are clamped to 99 so the first two digits feed t(i, 0) and t(i, 1). A
					' code below 10 leaves one digit, Substring(1, 1) throws, and the result is an
					' empty string.
					a(i) = Asc(a(i))
					If a(i) > 100 Then a(i) = 99
					t(i, 0) = a(i).Substring(0, 1)
					' Each digit's code is doubled, offset by position i, and folded toward the
					' range from "0" to "z" by doubling below 48 or halving above 122. For "A" at
					' position 0, Asc is 65, digit "6" gives 54*2=108 or "l", digit "5" gives 106
					' or "j", so the pair is "LJ".
					Dim k As Short = (Asc(t(i, 0)) * 2) + i
					If k < 48 Then
						k = k * 2
					ElseIf k > 122 Then
						k = Int(k / 2)
					End If
					t(i, 0) = Chr(k)
					t(i, 1) = a(i).Substring(1, 1)
					Dim p As Short = (Asc(t(i, 1)) * 2) + i
					If p < 48 Then
						p = p * 2
					ElseIf p > 122 Then
						p = Int(p / 2)
					End If
					t(i, 1) = Chr(p)
					'将转换后的阿拉伯数字累加起来转换为大写字母
					ma = ma & t(i, 0) & t(i, 1)
				Next
				ma = ma.ToUpper
				Return ma
			End If
		Catch ex As Exception
			Return ""
		End Try
	End Function
End Class
