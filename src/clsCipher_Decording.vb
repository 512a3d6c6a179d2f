Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class clsCipher_Decording

    ''' <summary>
    ''' Key and IV are shared across all methods: a call with a non-empty sKey overwrites them
    ''' through GenerateKeyFromPassword, and a call with an empty sKey reuses whatever the last
    ''' non-empty call left here.
    ''' </summary>
    Private Shared key() As Byte
    Private Shared iv() As Byte

    Public Const C_CIPHER_KEY As String = "aBcdeFghIJkLmn@0123456789Password"

    ''' <summary>
    ''' DSN_Decrypt: (DSN: "FILEDSN=***.dsn;PWD=ipo;")復号化
    ''' </summary>
    ''' <param name="sDSN"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DSN_Decrypt(ByVal sDSN As String) As String

        ' The function's own name holds the rebuilt string. Segments are re-joined with ";" in
        ' their original order, so "FILEDSN=a.dsn;PWD=x;" splits into three parts, and the
        ' trailing empty part keeps the final ";".
        DSN_Decrypt = ""

        Const C_DSN_SEPARATOR As Char = ";"c

        Dim arr_DsnEls() As String = sDSN.Split(C_DSN_SEPARATOR)

        For i As Integer = 0 To arr_DsnEls.Count - 1

            ' Any segment containing "PWD=" anywhere counts as the password. Replace strips every
            ' occurrence of "PWD=", not just the leading one.
            If (arr_DsnEls(i).IndexOf("PWD=") >= 0) Then

                Dim pwd1 As String = arr_DsnEls(i).Replace("PWD=", "")
                Dim pwd2 As String = gf_Config_Get(ConfigKeys.CipherKey)

                Dim pwd3 As String = DecryptString(pwd1, pwd2)

                ' DecryptString logs and returns "" when decryption fails, so one bad password
                ' empties the whole result. A password that decrypts to an empty string looks the
                ' same as a failure.
                If pwd3 = "" Then

                    Return "" ' 戻り値は空

                End If

                arr_DsnEls(i) = "PWD=" & pwd3

            End If

            ' The separator goes before every element except the first, so the segment count is
            ' unchanged.
            If i <> 0 Then DSN_Decrypt &= C_DSN_SEPARATOR
            DSN_Decrypt &= arr_DsnEls(i)
        Next

        Return DSN_Decrypt

    End Function

    ''' <summary>
    ''' パスワードから鍵とIVを生成する
    ''' </summary>
    ''' <param name="password">パスワード</param>
    ''' <param name="keySize">生成する鍵のビット長</param>
    ''' <param name="key">生成された鍵を受け取るByte配列</param>
    ''' <param name="blockSize">生成するIVのブロックサイズ</param>
    ''' <param name="iv">生成されたIVを受け取るBytes配列</param>
    Private Shared Sub GenerateKeyFromPassword(password As String, keySize As Integer, ByRef key As Byte(),
                                               blockSize As Integer, ByRef iv As Byte())
        ' Because the salt is fixed, the same password always produces the same key and IV. This
        ' is what lets the decrypt methods reproduce the values used by the encrypt methods.
        Dim salt As Byte() = Encoding.UTF8.GetBytes("saltは必ず8バイト以上")
        Dim rfc2898 As New Rfc2898DeriveBytes(password, salt)
        ' Changing the salt or this iteration count makes everything encrypted earlier impossible
        ' to decrypt.
        rfc2898.IterationCount = 1000
        key = rfc2898.GetBytes(gf_Divide_Int(keySize, 8))
        ' The IV bytes come from the same derivation stream, right after the key bytes. Swapping
        ' these two calls would change both values and break existing data.
        iv = rfc2898.GetBytes(gf_Divide_Int(blockSize, 8))
    End Sub

    ''' <summary>
    ''' 共通鍵暗号化方式で暗号化されたファイルを復号する
    ''' </summary>
    ''' <param name="sourceFile">復号されるファイルのパス</param>
    ''' <param name="destFile">復号されたファイルを保存するためのパス</param>
    Public Shared Function DecryptFile(sourceFile As String, destFile As String, sKey As String) As Boolean

        Dim cryptExe As New RijndaelManaged
        ' The result stays True unless the read/write loop throws.
        DecryptFile = True


        '秘密鍵と初期化ベクトルの生成(もし持っていれば読み込むなどして設定)
        If sKey <> "" Then
            GenerateKeyFromPassword(sKey, 256, key, 128, iv)

        End If

        cryptExe.Key = key
        cryptExe.IV = iv

        'ファイルを開く
        Dim inFs As New FileStream(sourceFile, FileMode.Open, FileAccess.Read)
        '復号化するためのオブジェクトを作成する
        Dim decrypt As ICryptoTransform = cryptExe.CreateDecryptor()
        '復号化するためのオブジェクトを関連付ける
        Dim crypto As CryptoStream = New CryptoStream(inFs, decrypt, CryptoStreamMode.Read)
        '書き込むファイルを開く
        Dim outFs As FileStream = Nothing
        ' If the output file cannot be created, the input and decryptor are released and the
        ' exception is rethrown, so the caller gets an exception rather than False.
        Try
            outFs = New FileStream(destFile, FileMode.Create, FileAccess.Write)
        Catch
            decrypt.Dispose()
            inFs.Close()
            Throw
        End Try
        '復号データを一時保存するバッファの作成
        Dim buffer As Byte() = New Byte(1023) {}
        '最後まで読み込んで書き込む
        Try
            While True
                ' Padding is checked when the last block is read. With a wrong key this usually
                ' throws here, and the exception is logged below and turned into False.
                Dim readSize As Integer = crypto.Read(buffer, 0, buffer.Length)
                If readSize = 0 Then

                    Exit While
                End If
                ' Only readSize bytes are written, because the last read can fill the buffer only
                ' partly.
                outFs.Write(buffer, 0, readSize)
            End While
            '閉じる
            crypto.Close()
        Catch ex As Exception
            Call clsLog.Err(ex.Message)
            Call clsLog.Err("Err.Number：" & CStr(Err.Number))
            DecryptFile = False
        Finally
            ' The output is closed even after a failure, so a partly written destination file is
            ' left in place.
            outFs.Close()
            decrypt.Dispose()
            inFs.Close()
        End Try
    End Function

    ''' <summary>
    ''' ファイルを共通鍵暗号化方式で暗号化する
    ''' </summary>
    ''' <param name="sourceFile">暗号化するファイルのパス</param>
    ''' <param name="destFile">暗号化されたファイルを保存するためのパス</param>
    Public Shared Sub EncryptFile(sourceFile As String, destFile As String, sKey As String)

        Dim cryptExe As New RijndaelManaged

        '秘密鍵と初期化ベクトルの生成(もし持っていれば読み込むなどして設定)
        If sKey <> "" Then
            GenerateKeyFromPassword(sKey, 256, key, 128, iv)
        End If
        cryptExe.Key = key
        cryptExe.IV = iv

        '書き込むファイルを開く
        Dim outFs As New FileStream(destFile, FileMode.Create, FileAccess.Write)
        '暗号化するためのオブジェクトを作成する
        Dim encrypt As ICryptoTransform = cryptExe.CreateEncryptor()
        '暗号化するためのオブジェクトを関連付ける
        Dim crypto As CryptoStream = New CryptoStream(outFs, encrypt, CryptoStreamMode.Write)
        '暗号化するファイルを開く
        Dim inFs As FileStream = Nothing
        ' The output file is opened before the input file, so if the source cannot be opened the
        ' catch block still deletes the empty destination.
        Try
            inFs = New FileStream(sourceFile, FileMode.Open, FileAccess.Read)

            '暗号化し書き込むバッファを作成
            Dim buffer As Byte() = New Byte(1023) {}
            '最後まで読み込んで書き込む
            While True
                Dim readSize As Integer = inFs.Read(buffer, 0, buffer.Length)
                If readSize = 0 Then
                    Exit While
                End If
                ' CryptoStream holds back the final padded block until Close. That is why
                ' crypto.Close must run before outFs.Close.
                crypto.Write(buffer, 0, readSize)
            End While
            '閉じる
            inFs.Close()
            crypto.Close()
            encrypt.Dispose()
            outFs.Close()
        Catch
            If inFs IsNot Nothing Then inFs.Close()
            encrypt.Dispose()
            outFs.Close()
            ' On any failure the partial destination is deleted and the exception is rethrown,
            ' unlike DecryptFile, which logs and returns False.
            File.Delete(destFile)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stringを暗号化
    ''' </summary>
    ''' <param name="sourceString">暗号化する文字列</param>
    ''' <returns>暗号化された文字列</returns>
    Public Shared Function EncryptString(sourceString As String, sKey As String) As String

        Dim cryptExe As New RijndaelManaged
        '秘密鍵と初期化ベクトルの生成(もし持っていれば読み込むなどして設定)

        If sKey <> "" Then
            GenerateKeyFromPassword(sKey, 256, key, 128, iv)
        End If

        cryptExe.Key = key
        cryptExe.IV = iv
        '文字列をバイト配列に変換する
        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(sourceString)

        '暗号化する
        Dim encrypted As Byte()
        'System.Security.Cryptography.CryptoStreamを使わないやり方
        Dim encryptor = cryptExe.CreateEncryptor()
        ' The whole input is encrypted in one call, with RijndaelManaged's default PKCS7 padding.
        ' A 5-byte UTF-8 input becomes 16 bytes, which is 24 Base64 characters.
        encrypted = encryptor.TransformFinalBlock(byteArray, 0, byteArray.Length)
        encryptor.Dispose()

        ' The Base64 text can be stored inside a DSN as the PWD= value that DSN_Decrypt reads
        ' back.
        Return Convert.ToBase64String(encrypted)

    End Function

    ''' <summary>
    ''' Stringを復号化する
    ''' </summary>
    ''' <param name="sourceString">復号化する暗号化された文字列</param>
    ''' <returns>復号化された文字列</returns>
    Public Shared Function DecryptString(sourceString As String, sKey As String) As String

        Dim cryptExe As New RijndaelManaged
        Dim decrypt As ICryptoTransform = Nothing

        ' DeStr stays "" on any failure, including invalid Base64, a wrong key or bad padding.
        Dim DeStr As String = ""
        '秘密鍵と初期化ベクトルの生成(もし持っていれば読み込むなどして設定)
        If sKey <> "" Then
            GenerateKeyFromPassword(sKey, 256, key, 128, iv)
        End If
        cryptExe.Key = key
        cryptExe.IV = iv

        Try
            '復号化するためのオブジェクトを作成する
            decrypt = cryptExe.CreateDecryptor()
            'System.Security.Cryptography.CryptoStreamを使わないやり方
            Dim byteArray = Convert.FromBase64String(sourceString)
            ' The input must be the Base64 of the complete ciphertext, since all of it is
            ' decrypted in one final block.
            Dim decrypted As Byte() = decrypt.TransformFinalBlock(byteArray, 0, byteArray.Length)
            DeStr = Encoding.UTF8.GetString(decrypted)
        Catch ex As Exception
            Call clsLog.Err("データの復号化に失敗しました。")
            Call clsLog.Err(ex.Message)
            Call clsLog.Err("Err.Number：" & CStr(Err.Number))
        Finally
            decrypt.Dispose()
        End Try
        Return DeStr

    End Function


End Class
