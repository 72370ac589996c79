''' <summary>
''' Form class whose only code is an empty Label1 click handler, so clicking the label does nothing.
''' </summary>
Public Class frmGenerando
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
