''' <summary>Runs form code on a thread of its own, as the program's UI thread runs it.</summary>
Friend Module Ui
    Function Run(ByVal Action As Action) As Task
        Dim Done As New TaskCompletionSource(Of Boolean)
        Dim UiThread As New Threading.Thread(
            Sub()
                Try
                    Action()
                    Done.SetResult(True)
                Catch ex As Exception
                    Done.SetException(ex)
                End Try
            End Sub)
        UiThread.SetApartmentState(Threading.ApartmentState.STA)
        UiThread.Start()
        Return Done.Task
    End Function
End Module
