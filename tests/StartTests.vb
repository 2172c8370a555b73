Imports System.Threading

Public Class StartTests

    <Fact>
    Public Sub ProgramStartsWithForm1AsMainForm()
        Dim failure As Exception = Nothing
        ' The entry point runs its own message loop, so it goes on a separate STA thread while
        ' this thread polls; any exception is kept and checked at the end.
        Dim program As New Thread(
            Sub()
                Try
                    GetType(automail.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        program.SetApartmentState(ApartmentState.STA)
        program.Start()

        Dim main As Form = Nothing
        ' Polls up to 100 times, 100 ms apart (about 10 s), and stops early if the program thread
        ' has died.
        For i = 1 To 100
            main = Application.OpenForms.OfType(Of automail.Form1)().FirstOrDefault(Function(f) f.Visible)
            If main IsNot Nothing OrElse Not program.IsAlive Then Exit For
            Thread.Sleep(100)
        Next
        Assert.NotNull(main)
        Assert.Equal("暗号メール作成プログラム", main.Text)

        ' The form belongs to the program thread, so it is closed there through Invoke.
        main.Invoke(New Action(AddressOf main.Close))
        Assert.True(program.Join(10000))
        Assert.Null(failure)
    End Sub

End Class
