Imports System.IO
Imports System.Security.Cryptography
''' <summary>
''' Decrypts the comma-separated byte list that Form1 produces. Button3 parses TextBox1 into bytes,
''' runs them through a Rijndael decryptor with matching key and IV, and shows the text in Label2.
''' Parse and decryption errors go to a message box.
''' </summary>
Public Class Form2

    '共通鍵
    Private angouKey() As Byte = _
            {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
             &H0, &H0, &H0, &H0, &H0, &H0}
    '初期化ベクトル
    Private angouIV() As Byte = _
            {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
             &H0, &H0, &H0, &H0, &H0, &H0}

    '復号化する場合の処理
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Rijndael暗号アルゴリズムオブジェクトの作成
        Dim rijndael As New RijndaelManaged
        Dim angoudata(0) As Byte
        Dim sd() As String = TextBox1.Text.Split(","c)
        Dim i As Integer
        Try
            ' The loop stops before the last item because of the trailing comma: "12,200," splits
            ' into three items, and only i = 0 and i = 1 are read. CByte throws unless an item is
            ' a number from 0 to 255.
            For i = 0 To sd.Length - 2
                ReDim Preserve angoudata(i)
                angoudata(i) = CByte(sd(i))
            Next
            Dim ms As New MemoryStream(angoudata)

            ' 複合化オブジェクトの作成
            Dim cse As New CryptoStream(ms, _
                                        rijndael.CreateDecryptor(angouKey, _
                                                                 angouIV), _
                                        CryptoStreamMode.Read)
            Dim sr As New StreamReader(cse)
            ' 複合化された文字列を出力する（文字列）
            Label2.Text = ""
            Label2.Text = sr.ReadToEnd()
            ms.Close()
            sr.Close()
            cse.Close()
        Catch ex As Exception   '異常処理
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

End Class
