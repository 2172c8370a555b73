''' <summary>
''' Checks the decrypt side through button clicks: Form1's Button2 must open exactly one visible
''' Form2, and Form2's Button3 must turn the comma-terminated byte list in TextBox1 into Label2's
''' text, while a bad list must end in a message box, read and closed by CloseBoxOf, leaving Label2
''' empty and the form open.
''' </summary>
Public Class DecryptTests

    <Fact>
    Public Sub Button2OpensTheDecryptForm()
        Using form As New automail.Form1
            form.Show()
            form.Button2.PerformClick()
            Dim decrypt = Assert.Single(Application.OpenForms.OfType(Of automail.Form2)())
            Assert.True(decrypt.Visible)
            decrypt.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DecryptsTheListThatForm1Prints()
        Using form As New automail.Form2
            form.Show()
            ' This is the same list that MailTests expects Form1 to print for "hello world".
            form.TextBox1.Text = "116,137,173,218,150,187,156,48,251,73,50,224,119,49,87,26,"
            form.Button3.PerformClick()
            Assert.Equal("hello world", form.Label2.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("1,2,3,", "Length of the data to decrypt is invalid.")>
    <InlineData("abc,", "Conversion from string ""abc"" to type 'Byte' is not valid.")>
    Public Sub BadListEndsInMsgBox(ByVal list As String, ByVal message As String)
        Using form As New automail.Form2
            form.Show()
            form.TextBox1.Text = list
            Dim box = CloseBoxOf(AddressOf form.Button3.PerformClick)

            Assert.Equal(message, box)
            Assert.Equal("", form.Label2.Text)
            Assert.False(form.IsDisposed)
        End Using
    End Sub

End Class
