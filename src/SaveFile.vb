''' <summary>
''' Shown after a Life Guard form has been written to the profile folder.
''' </summary>
Public Class SaveFile

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
