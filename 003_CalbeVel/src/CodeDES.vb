Imports System.Security.Cryptography
Imports System.IO

Public Class CodeDES
    ''' <summary>
    ''' データをＤＥＳ暗号化する
    ''' </summary>
    ''' <param name="keyWord">暗号化対象のデータ</param>
    ''' <param name="desPassWord">暗号化キー</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EncodeDES(ByVal keyWord As String, ByVal desPassWord As String) As String

        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim memoryStream As System.IO.MemoryStream
        Dim cryptoStream As System.Security.Cryptography.CryptoStream

        'パスワードの長さを変更する
        Dim passWord As Byte() = System.Text.Encoding.UTF8.GetBytes(desPassWord)
        des.Key = DesKeyBytes(passWord, des.Key.Length)
        des.IV = ResizeBytesArray(passWord, des.IV.Length)

        '暗号化するデータを取得
        Dim sourceByte As Byte() = System.Text.Encoding.Unicode.GetBytes(keyWord)

        '暗号化したデータを書き込むためのストリームを作成
        memoryStream = New System.IO.MemoryStream()

        '書き込むストリームに対して暗号化するストリームを作成する
        cryptoStream = New System.Security.Cryptography.CryptoStream(memoryStream, des.CreateEncryptor(des.Key, des.IV), System.Security.Cryptography.CryptoStreamMode.Write)
        cryptoStream.Write(sourceByte, 0, sourceByte.Length)

        '閉じる
        cryptoStream.Close()

        '暗号化されたデータを取得
        Dim encryptedByte As Byte() = memoryStream.ToArray()

        '閉じる
        memoryStream.Close()

        'Unicodeで文字列に変更して結果を返す
        Return System.Text.Encoding.Unicode.GetString(encryptedByte)

    End Function

    ''' <summary>
    ''' データをＤＥＳ復号化する
    ''' </summary>
    ''' <param name="keyWord">復号化対象のデータ</param>
    ''' <param name="desPassWord">復号化キー</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DecodeDES(ByVal keyWord As String, ByVal desPassWord As String) As String

        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim memoryStream As System.IO.MemoryStream
        Dim cryptoStream As System.Security.Cryptography.CryptoStream

        'パスワードの長さを変更する
        Dim passWord As Byte() = System.Text.Encoding.UTF8.GetBytes(desPassWord)
        des.Key = DesKeyBytes(passWord, des.Key.Length)
        des.IV = ResizeBytesArray(passWord, des.IV.Length)

        '復号化するデータを取得
        Dim sourceByte As Byte() = System.Text.Encoding.Unicode.GetBytes(keyWord)
        '復号化したデータを書き込むためのストリームを作成
        memoryStream = New System.IO.MemoryStream()

        '書き込むストリームに対して復号化するストリームを作成する
        cryptoStream = New System.Security.Cryptography.CryptoStream(memoryStream, des.CreateDecryptor(des.Key, des.IV), System.Security.Cryptography.CryptoStreamMode.Write)
        cryptoStream.Write(sourceByte, 0, sourceByte.Length)

        '閉じる
        cryptoStream.Close()

        '復号化されたデータを取得
        Dim encryptedByte As Byte() = memoryStream.ToArray()

        '閉じる
        memoryStream.Close()

        'Unicodeで文字列に変更して結果を返す
        Return System.Text.Encoding.Unicode.GetString(encryptedByte)
    End Function

    ''' <summary>
    ''' The Triple DES key from the password bytes: resized to keyLength, except that up to 8 bytes,
    ''' where zero padding would leave K2 and K3 zero (a weak key), it is K1 and K1 with every bit
    ''' flipped (K3 = K1).
    ''' </summary>
    Private Function DesKeyBytes(ByVal bytes As Byte(), ByVal keyLength As Integer) As Byte()
        Dim key As Byte() = ResizeBytesArray(bytes, If(bytes.Length <= 8, 16, keyLength))
        If bytes.Length <= 8 Then
            For i As Integer = 8 To 15
                key(i) = Not key(i - 8)
            Next
        End If
        Return key
    End Function

    ''' <summary>
    ''' ByteArrayのサイズを調節する
    ''' </summary>
    ''' <param name="bytes"></param>
    ''' <param name="newSize"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()

        Dim newBytes As Byte() = New Byte(newSize - 1) {}
        If bytes.Length <= newSize Then
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            Dim j As Integer = 0
            For i As Integer = 0 To bytes.Length - 1
                newBytes(j) = CType(newBytes(j) Xor bytes(i), Byte)

                j += 1
                If newBytes.Length <= j Then
                    j = 0
                End If

            Next
        End If

        Return newBytes

    End Function
End Class
