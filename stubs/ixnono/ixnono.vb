' Stands in for the maker's library ixnono (which can't be had here): encryption and registry helpers.
Namespace ixnono
	Public Class enc
		' File layout: magic(4) salt(16) IV ciphertext HMAC-SHA256(32) over everything before it.
		Private Shared Function Magic(ByVal aes As Boolean) As Byte()
			Return System.Text.Encoding.ASCII.GetBytes(If(aes, "IXA2", "IXT1"))
		End Function

		Private Shared Function Cipher(ByVal aes As Boolean) As SymmetricAlgorithm
			If aes Then Return System.Security.Cryptography.Aes.Create()
			Return TripleDES.Create()
		End Function

		Private Shared Function Seal(ByVal data As Byte(), ByVal key As String, ByVal aes As Boolean) As Byte()
			Dim salt(15) As Byte
			Using rng As New RNGCryptoServiceProvider()
				rng.GetBytes(salt)
			End Using
			Using kdf As New Rfc2898DeriveBytes(key, salt, 10000), alg As SymmetricAlgorithm = Cipher(aes), ms As New MemoryStream()
				alg.Key = kdf.GetBytes(alg.KeySize \ 8)
				alg.GenerateIV()
				ms.Write(Magic(aes), 0, 4)
				ms.Write(salt, 0, 16)
				ms.Write(alg.IV, 0, alg.IV.Length)
				Dim ct As Byte() = alg.CreateEncryptor().TransformFinalBlock(data, 0, data.Length)
				ms.Write(ct, 0, ct.Length)
				Using mac As New HMACSHA256(kdf.GetBytes(32))
					Dim h As Byte() = mac.ComputeHash(ms.ToArray())
					ms.Write(h, 0, h.Length)
				End Using
				Return ms.ToArray()
			End Using
		End Function

		Private Shared Function Open(ByVal blob As Byte(), ByVal key As String, ByVal aes As Boolean) As Byte()
			Using alg As SymmetricAlgorithm = Cipher(aes)
				Dim ivl As Integer = alg.BlockSize \ 8
				Dim body As Integer = blob.Length - 32
				If body < 20 + ivl OrElse Convert.ToBase64String(blob, 0, 4) <> Convert.ToBase64String(Magic(aes)) Then
					Throw New CryptographicException("暗号化ファイルの形式が違います。")
				End If
				Dim salt(15) As Byte
				Array.Copy(blob, 4, salt, 0, 16)
				Using kdf As New Rfc2898DeriveBytes(key, salt, 10000)
					alg.Key = kdf.GetBytes(alg.KeySize \ 8)
					Using mac As New HMACSHA256(kdf.GetBytes(32))
						If Convert.ToBase64String(mac.ComputeHash(blob, 0, body)) <> Convert.ToBase64String(blob, body, 32) Then
							Throw New CryptographicException("パスワードが違うか、ファイルが壊れています。")
						End If
					End Using
				End Using
				Dim iv(ivl - 1) As Byte
				Array.Copy(blob, 20, iv, 0, ivl)
				alg.IV = iv
				Return alg.CreateDecryptor().TransformFinalBlock(blob, 20 + ivl, body - 20 - ivl)
			End Using
		End Function

		Public Shared Sub EncryptFile(ByVal src As String, ByVal dst As String, ByVal key As String, ByVal aes As Boolean)
			File.WriteAllBytes(dst, Seal(File.ReadAllBytes(src), key, aes))
		End Sub

		Public Shared Sub DecryptFile(ByVal src As String, ByVal dst As String, ByVal key As String, ByVal aes As Boolean)
			File.WriteAllBytes(dst, Open(File.ReadAllBytes(src), key, aes))
		End Sub

		Public Shared Function EncryptString(ByVal text As String, ByVal key As String, ByVal aes As Boolean) As String
			Return Convert.ToBase64String(Seal(System.Text.Encoding.UTF8.GetBytes(text), key, aes))
		End Function

		Public Shared Function DecryptString(ByVal text As String, ByVal key As String, ByVal aes As Boolean) As String
			Return System.Text.Encoding.UTF8.GetString(Open(Convert.FromBase64String(text), key, aes))
		End Function

		Public Shared Function GetMD5Hash(ByVal text As String) As String
			Using md As MD5 = MD5.Create()
				Return BitConverter.ToString(md.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))).Replace("-", "").ToLower()
			End Using
		End Function
	End Class

	Public Class regtool
		Private Shared Function Read(ByVal root As RegistryKey, ByVal path As String, ByVal name As String, ByVal def As Object) As String
			Using k As RegistryKey = root.OpenSubKey(path)
				Dim v As Object = Nothing
				If k IsNot Nothing Then v = k.GetValue(name)
				If v Is Nothing Then Return CStr(def)
				Return v.ToString()
			End Using
		End Function

		Public Shared Function strregread(ByVal path As String, ByVal name As String, ByVal def As Object) As String
			Return Read(Registry.CurrentUser, path, name, def)
		End Function

		Public Shared Function strregreadm(ByVal path As String, ByVal name As String, ByVal def As Object) As String
			Return Read(Registry.LocalMachine, path, name, def)
		End Function

		Public Shared Sub strregset(ByVal path As String, ByVal name As String, ByVal value As Object)
			Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(path)
				k.SetValue(name, CStr(value))
			End Using
		End Sub
	End Class
End Namespace
