Imports System.IO

''' <summary>
''' File > Delete Profile Wizard: the same list of profiles as Open Existing, where the profile
''' picked is deleted, folder and Life Guard forms, once the user has confirmed.
''' </summary>
Public Class DelProWiz
    Inherits ExistingPS

    Public Sub New()
        MyBase.New()
        Me.Text = "Delete Profile Wizard"
        btnOk.Text = "Delete"
    End Sub

    Protected Overrides Sub Pick(ByVal profile As String)
        Dim Answer As DialogResult = MessageBox.Show("Delete the Life Line Profile " & profile & " and all of its Life Guard forms?", "LLO Advisor", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If Answer = DialogResult.OK Then
            Directory.Delete("\LLOrganizer\" & profile, True)
            Me.Close()
        End If
    End Sub

End Class
