Imports System.Net.Mail
Imports netDumbster.smtp

Public Class MailTests

    Private Const HelloWorldCipher As String = "116,137,173,218,150,187,156,48,251,73,50,224,119,49,87,26,"

    ''' <summary>
    ''' Fills TextBox1, clicks Button1 and returns the text of the message box that the click opens;
    ''' CloseBoxOf closes that box so the click can return.
    ''' </summary>
    Private Function EncryptAndMail(ByVal form As automail.Form1, ByVal text As String) As String
        form.Show()
        form.TextBox1.Text = text
        Return CloseBoxOf(AddressOf form.Button1.PerformClick)
    End Function

    <Fact>
    Public Sub EncryptsShowsAndMailsTheCipherList()
        ' テスト用の App.config が SMTP サーバーをこのポートに向けている
        Using server = SimpleSmtpServer.Start(New SmtpClient().Port), form As New automail.Form1
            Dim box = EncryptAndMail(form, "hello world")

            Assert.Equal(HelloWorldCipher, form.Label1.Text)
            Assert.Equal("メールを送信しました。", box)
            ' Assert.Single also proves that exactly one mail went out for the click.
            Dim mail = Assert.Single(server.ReceivedEmail)
            Assert.Equal("sender@mail.example", mail.FromAddress.Address)
            Assert.Equal("recipient@mail.example", Assert.Single(mail.ToAddresses).Address)
            Assert.Equal("secret mail", mail.Headers("Subject"))
            ' The body may carry trailing whitespace after the list, so it is trimmed before the
            ' compare.
            Assert.Equal(HelloWorldCipher, mail.MessageParts(0).BodyData.TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub SaysNotSentWhenNoServerListens()
        ' No SimpleSmtpServer is started here, so the send fails and Form1 has to report that in
        ' its box for the test to pass.
        Using form As New automail.Form1
            Assert.Equal("送信できませんでした。", EncryptAndMail(form, "hello world"))
        End Using
    End Sub

End Class
