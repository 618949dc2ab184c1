Imports System.IO

''' <summary>
''' File > Open Existing: lists the profile folders under \LLOrganizer, and the one picked
''' becomes the active profile.
''' </summary>
Public Class ExistingPS

    ''' <summary>
    ''' Fills a list with the name of each folder under the organizer root, as ExportWiZ_Load does.
    ''' </summary>
    Friend Shared Sub ListProfiles(ByVal profiles As ListBox)
        Dim dirCreate As DirectoryInfo = Directory.CreateDirectory("\LLOrganizer")
        profiles.Items.Clear()
        For Each dirPop As DirectoryInfo In dirCreate.GetDirectories()
            profiles.Items.Add(dirPop.Name)
        Next
    End Sub

    Private Sub ExistingPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListProfiles(ListBox1)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If ListBox1.SelectedItem Is Nothing Then
            Exit Sub
        End If
        ShareClass.SharedValue = ListBox1.SelectedItem.ToString
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without changing the active profile.
    ''' </summary>
    Private Sub btnCncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCncl.Click
        Me.Close()
    End Sub

End Class
