Imports System.IO

''' <summary>
''' File > Delete Profile Wizard: deletes the chosen profile's folder under \LLOrganizer with all
''' of its Life Guard forms, once the user has confirmed.
''' </summary>
Public Class DelProWiz

    Private Sub DelProWiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExistingPS.ListProfiles(ListBox1)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ListBox1.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Dim profile As String = ListBox1.SelectedItem.ToString
        Dim Answer As DialogResult = MessageBox.Show("Delete the Life Line Profile " & profile & " and all of its Life Guard forms?", "LLO Advisor", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If Answer = DialogResult.OK Then
            Directory.Delete("\LLOrganizer\" & profile, True)
            Me.Close()
        End If
    End Sub

    Private Sub btnCncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCncl.Click
        Me.Close()
    End Sub

End Class
