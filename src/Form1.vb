''' <summary>
''' Shows a wait window that counts to five when Button1 is clicked.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Me.WaitWindow1.Message = "Starting the test"
        Me.WaitWindow1.ShowWaitWindow()
        ' Each pass sleeps on the UI thread, so the five passes take about five seconds.
        For i = 1 To 5
            Me.WaitWindow1.Message = "Counting: " & i.ToString()
            System.Threading.Thread.Sleep(1000)
        Next
        Me.WaitWindow1.HideWaitWindow()

    End Sub
End Class
