Option Strict Off
Option Explicit On
Partial Public Class Applist
	Inherits System.Windows.Forms.Form
	

    ''' <summary>
    ''' Fills the shared Key array from the password: its first 8 ASCII characters are hashed with
    ''' SHA-1 and the first 8 hash bytes are kept. save_password calls this before writing Key, so
    ''' Key must hold at least 8 bytes.
    ''' </summary>
    Public Sub CreateKey(ByVal strKey As String)
        Dim btArray(7) As Byte
        Dim hash As Byte()

        '将字符串转换为8位字节的数组
        Dim objEncoding As New System.Text.ASCIIEncoding()
        ' btArray has room for only 8 bytes, and ASCIIEncoding throws when there are more, so
        ' callers keep passwords to 8 or fewer characters. A shorter password leaves the trailing
        ' bytes zero.
        objEncoding.GetBytes(strKey, 0, strKey.Length, btArray, 0) '取密码的前8个字节作为密钥
        '建立SHA1Hash对象
        Dim objHash As New System.Security.Cryptography.SHA1CryptoServiceProvider()
        hash = objHash.ComputeHash(btArray)
        '将计算后的hash值保存在Key中备用
        Dim i As Integer
        ' SHA-1 yields 20 bytes; only bytes 0 to 7 are copied.
        For i = 0 To 7
            Key(i) = hash(i)
        Next
    End Sub

    Private Sub set_pass()
        Dim passWord1 As String
        ' A password can be set only once, because an existing key/pwd.txt blocks any further
        ' setting.
        If (Not (System.IO.File.Exists(dirv3 + "key/pwd.txt"))) Then
            password = InputBox("Note:- Once created this password cannot be reset since it will also be used for data encryption." + Chr(13) + "Create New Password (maximum of 8 characters):", "Enter Password")
            ' An empty, overlong or unconfirmed entry ends here without saving. A 9-character
            ' entry is rejected, while an 8-character one passes.
            If password = "" Then
                MsgBox("No password created")
            ElseIf password.Length > 8 Then
                MsgBox("Password has to be less than 8 characters")
            Else
                passWord1 = InputBox("Enter password Again:", "Confirm Password")
                If passWord1 <> password Then
                    MsgBox("Passwords do not match. No password set.")
                Else
                    save_password()
                End If
            End If

        Else
            MsgBox("Password already exists and cannot be reset for security reasons")

        End If

    End Sub

    Private Sub save_password()
        subs.cd(dirv3 + "key/")
        Dim fs As System.IO.FileStream = New System.IO.FileStream(dirv3 + "key/pwd.txt", System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
        Dim sw As New System.IO.StreamWriter(fs)
        '用密码创建Key
        CreateKey(password)
        ' The file stores only the derived 8-byte key, as one 12-character Base64 line, not the
        ' password text.
        sw.WriteLine(Convert.ToBase64String(Key))
        sw.Close()
        fs.Close()
        MsgBox("Your password has been set to: " + password + ". Please write it in a safe place. Application will prompt for password upon startup." + Chr(13) + " This password barrier upon startup of application provides security from a casual user but can be bypassed by an expert. For enhanced security of data, use the encryption of data records feature.")
        ' Once saved, the new password is also passed to dts and dts1.
        dts.password = password
        dts1.password = password
    End Sub

End Class
