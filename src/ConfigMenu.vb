''' <summary>
''' Its two button handlers open EditStatus and FormEditOwner with Show, without waiting for them to
''' close.
''' </summary>
Public Class ConfigMenu
  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    EditStatus.Show()
  End Sub

  Private Sub ButtonOwner_Click(sender As Object, e As EventArgs) Handles ButtonOwner.Click
    FormEditOwner.Show()
  End Sub
End Class
