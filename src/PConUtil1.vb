' Collects a letters-only profile identifier and may first show an LGMessage dialog. It then
' stores the identifier in ShareClass and creates matching folders under \LLOrganizer\ before
' closing.
Imports System.IO
Imports Scripting

Imports System.Data.Odbc
Imports System.Windows.Forms


Public Class PConUtil1

    Private Sub btnCncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCncl.Click

        Me.Close()

    End Sub

    Private Sub PConUtil1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        proIDBoxRTF.Clear()
        ' ** Loads Text in the Profile ID Box of the PConUtil Dialog* *
        proIDBoxRTF.LoadFile("\Program Files\Common Files\Wiz Templates\ProfileInfo.txt", RichTextBoxStreamType.PlainText)
        UnPiBox.Clear()
        UnPiBox.AppendText("Enter Identifier")
    End Sub

    Private Sub UnPIBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UnPiBox.KeyPress
        ' ** Only allows letter characters to be entered in the Unique Profile Identifier Box* *
        Dim letter As Char = e.KeyChar
        ' Control characters such as Backspace still pass, so the user can edit; any other
        ' non-letter is marked handled and never appears in the box.
        If Not (Char.IsLetter(letter) Or Char.IsControl(letter)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim lgChk As New LGMessage
        Dim strValue As String
        strValue = ShareClass.LGCheckMark
        ' The dialog is skipped only when the shared flag holds exactly this text.
        If strValue <> "CheckBox Checked" Then
            lgChk.ShowDialog()
            lgChk.Dispose()
        End If
        '** Retrieves UnPI Info from User Input Box on the PConUtil1 Dialog* *
        Dim llOrg As New DirectoryInfo("\LLOrganizer\")
        If llOrg.Exists = False Then
            llOrg.Create()
        End If
        ' Both prompt strings count as empty input, so the reminder replaces them and the dialog
        ' stays open.
        If UnPiBox.Text = "" Or UnPiBox.Text = "Enter Identifier" Or UnPiBox.Text = "Please Enter Your UnPI" Then
            UnPiBox.Text = "Please Enter Your UnPI"
            Exit Sub
        End If
        Dim strUnPi As String = UnPiBox.Text
        ShareClass.SharedValue = strUnPi
        ' For example, the identifier Abc gives \LLOrganizer\Abc.
        Dim dirInfo As DirectoryInfo = llOrg.CreateSubdirectory(strUnPi)
        Try
            If llOrg.Exists = False Then
                llOrg.Create()
            End If
        Catch ex As Exception

        Finally
            ' Because this is in Finally, the Riptide folder is created whether or not the block
            ' above throws.
            Dim riptideDir As DirectoryInfo = llOrg.CreateSubdirectory("Riptide")
        End Try

        Me.Close()
    End Sub

End Class
