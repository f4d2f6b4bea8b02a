Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

''' <summary>
''' Opens the two database connections held in modGlobal and provides DES string encryption and
''' decryption. connectOldDB points the shared ADO connection at an Access file through the ODBC
''' driver. openDatabase opens the shared SQL Server Compact connection in the user's application
''' data folder. Encrypt and Decrypt build a key from the first eight characters of the key string
''' and pass ciphertext as Base64 text.
''' </summary>
Module modFunctions
    Public Function connectOldDB(ByVal strPath As String) As Boolean
        cnnOldDB.ConnectionString = "Driver={Microsoft Access Driver (*.mdb)};" & _
        "Dbq=" & strPath & ";Uid=Admin;Pwd="
        Try
            cnnOldDB.Open()
            ' State 1 is the ADO open state; if Open returns without reaching it, the function
            ' ends without a Return and yields False.
            If (cnnOldDB.State = 1) Then
                Return True
            End If
        Catch ex As Exception
            MsgBox("An error occured while opening the database database." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "BrimeRen Remote Desktops Import Wizard - Critical:")
            Return False
        End Try
    End Function
    Public Function openDatabase() As Boolean
        Try
            cnnDB.ConnectionString = "Data Source=" & _
                                     Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & _
                                     "\BrimeRen Remote Desktops\Connections.sdf;Password=YOUR_DATABASE_PASSWORD"
            cnnDB.Open()
            Return True
        Catch ex As Exception
            MsgBox("An error occured while trying to open the Connections Database." & _
                   vbNewLine & vbNewLine & "Message:" & vbNewLine & ex.Message.ToString, _
                   MsgBoxStyle.Critical, "BrimeRen Remote Desktops - Critical Error:")
            Return False
        End Try
    End Function
    Public Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte
        Dim IV() As Byte = {&H7C, &H2F, &H16, &H1B, &H99, &H82, &HF1, &HF2}
        Try
            ' DES needs exactly 8 key bytes, so a key shorter than eight characters, or one with
            ' multibyte UTF-8 characters, makes CreateEncryptor throw, and the exception is
            ' rethrown.
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
            Dim des As New DESCryptoServiceProvider()
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' Pads to whole 8-byte blocks, so "hello" (5 bytes) becomes 8 bytes, which is 12
            ' Base64 characters.
            cs.FlushFinalBlock()
            Encrypt = Convert.ToBase64String(ms.ToArray())
        Catch ex As Exception
            Throw
        End Try
    End Function
    Public Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        Dim byKey() As Byte
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray(strText.Length) As Byte
        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(sDecrKey, 8))
            Dim des As New DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Decrypt = System.Text.Encoding.UTF8.GetString(ms.ToArray())
        Catch ex As Exception
            ' Any failure, such as bad Base64, a wrong key length or bad padding, returns an empty
            ' string instead of raising, so callers cannot tell it from an empty plaintext.
            Decrypt = String.Empty
        End Try
    End Function
End Module
