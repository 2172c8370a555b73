Imports System.Net.Mail
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

''' <summary>
''' Encrypts the text typed into TextBox1 with Rijndael, shows the result in Label1 as a list of
''' decimal byte values separated by commas, and emails that list. Button2 opens Form2, which turns
''' such a list back into text. Form2 can only decrypt the list if the key and IV fields here hold
''' the same bytes as Form2's copies. Each Button1 click overwrites angoudata and Label1.
''' </summary>
Public Class Form1

    '共通鍵
    Private angouKey() As Byte = _
            {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
            &H0, &H0, &H0, &H0, &H0, &H0}
    '初期化ベクトル
    Private angouIV() As Byte = _
            {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
            &H0, &H0, &H0, &H0, &H0, &H0}

    ' 文字列を暗号化する場合の処理
    Private angoudata() As Byte
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' TextBox1の入力（文字列）
        Dim input As Byte() = System.Text.Encoding.UTF8.GetBytes(TextBox1.Text)

        ' RijndaelManaged defaults to CBC mode with PKCS7 padding and a 16-byte block, so the
        ' output length is the UTF-8 length rounded up to the next multiple of 16. For example, 5
        ' input bytes give 16 and 16 give 32.
        Dim ms As New MemoryStream
        ' Rijndael暗号アルゴリズムオブジェクトの作成
        Dim rijndael As New RijndaelManaged
        Try
            ' 暗号化オブジェクト
            Dim cse As New CryptoStream( _
                                        ms, _
                                        rijndael.CreateEncryptor(angouKey, _
                                                                 angouIV), _
                                        CryptoStreamMode.Write)
            ' 暗号化する文字列のバイト配列を書き込む
            cse.Write(input, 0, input.Length)
            ' 暗号化する文字列を確定する（ストリームをフラッシュする）
            cse.FlushFinalBlock()
            ' メモリストリームから暗号化された文字列を取得する
            angoudata = ms.ToArray()

            ' Each byte is written in decimal followed by a comma, so bytes 12 and 200 become
            ' "12,200,". Form2's parsing expects that trailing comma.
            Label1.Text = ""
            Dim dat As Byte
            For Each dat In angoudata
                Label1.Text = Label1.Text + dat.ToString + ","
            Next
            ms.Close()
            cse.Close()
        Catch ex As Exception   '異常処理
            MsgBox(ex.Message, vbExclamation)
        End Try
        ' This call sits after the Try block, so it also runs when encryption threw and sends
        ' whatever Label1 holds at that point.
        mailto(Label1.Text)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim G As New Form2
        G.Show()
    End Sub
    ''' <summary>
    ''' The parameterless SmtpClient takes its host from the application's mail settings. A send
    ''' failure only shows an error box.
    ''' </summary>
    Private Sub mailto(ByVal msg As String)
        Try
            'MailMessageオブジェクトを作成する
            Dim msg2 As New MailMessage("sender@mail.example", "recipient@mail.example")
            '件名
            msg2.Subject = "secret mail"
            '本文
            msg2.Body = msg
            'SMTPサーバーを指定してSmtpClientオブジェクトを作成する
            Dim smtp As New SmtpClient()
            'SmtpClient.Sendメソッドを呼び出し、メッセージを送信する
            smtp.Send(msg2)
            MessageBox.Show("メールを送信しました。", "送信終了")
        Catch ex As Exception
            MessageBox.Show("送信できませんでした。", "エラー")
        End Try
    End Sub

End Class
