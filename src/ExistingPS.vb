Imports System.IO

''' <summary>
''' File > Open Existing: lists the profile folders under \LLOrganizer, and the one picked
''' becomes the active profile.
''' </summary>
Public Class ExistingPS

    ''' <summary>
    ''' Fills the list with the name of each folder under the organizer root, as ExportWiZ_Load
    ''' does.
    ''' </summary>
    Private Sub ExistingPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dirCreate As DirectoryInfo = Directory.CreateDirectory("\LLOrganizer")
        ListBox1.Items.Clear()
        For Each dirPop As DirectoryInfo In dirCreate.GetDirectories()
            ListBox1.Items.Add(dirPop.Name)
        Next
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If ListBox1.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Pick(ListBox1.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' The profile picked becomes the active profile, and the dialog closes.
    ''' </summary>
    Protected Overridable Sub Pick(ByVal profile As String)
        ShareClass.SharedValue = profile
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without changing the active profile.
    ''' </summary>
    Private Sub btnCncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCncl.Click
        Me.Close()
    End Sub

End Class
