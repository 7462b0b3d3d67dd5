''' <summary>
''' Closes this window when the cmdClose button is clicked; nothing else is handled here.
''' </summary>
Public Class FImpReport
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
