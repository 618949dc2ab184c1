' Menu handlers that load one named Life Guard text form into ViewBox and then set the menus and
' toolbar for working on it. Each handler enables printing, puts the file name in TextBox3, and
' looks the name up in FormListBox. A match is read from the current profile's folder under
' \LLOrganizer, and its last write time is shown before the text. With no match there, a match in
' NewFormBox loads the same-named file from the shared LG Templates folder; with neither, a notice
' appears and the handler stops. The profile path is built from ShareClass.SharedValue and
' ShareClass.BkSlsh, so both must be set before a handler runs.
Imports System
Imports System.IO
Imports System.Security
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.Drawing.Printing

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Affiliations Forms"
    ''' <summary>
    ''' Church form. The file name is written as a literal in several places below: LGForm,
    ''' TextBox3, LLFile, both profile paths and the template path. Renaming the form means changing
    ''' every copy.
    ''' </summary>
    Private Sub muAfflChurch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muAfflChurch.Click
        ' Print is enabled before any lookup, so it stays on even when the file is missing or
        ' fails to read and the handler exits early.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim newshare As New ShareClass
        newshare.LGForm = "Affiliations-Church.txt"
        ' TextBox3 is set before any check, so it shows the name on the not-found and read-error
        ' paths too.
        TextBox3.Clear()
        TextBox3.Text = "Affiliations-Church.txt"
        Dim LLFile As String = "Affiliations-Church.txt"
        ' LLFile is a fixed non-empty literal, so this test and the ElseIf below always pass, and
        ' the branch taken depends only on the two list lookups.
        If LLFile <> String.Empty Then
            ' FindStringExact returns the index of the first item whose whole text matches,
            ' ignoring case, or -1 when none does. A list holding "affiliations-church.txt" at
            ' index 3 gives 3.
            Dim FormIndex As Integer = FormListBox.FindStringExact(LLFile)
            ' Both lookups run up front, but NewFormIndex is consulted only when FormListBox has
            ' no match.
            Dim NewFormIndex As Integer = NewFormBox.FindStringExact(LLFile)
            ' A profile copy takes priority over the template whenever FormListBox lists the name.
            If FormIndex <> -1 Then
                Dim SaveInfo As String = ""
                Dim sreader As StreamReader = Nothing
                ' The path is \LLOrganizer\ plus the profile name, then BkSlsh, then the file
                ' name. For a profile named Smith it starts \LLOrganizer\Smith. The leading
                ' backslash roots it at the current drive, not the working folder.
                Dim dbs As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    sreader = New System.IO.StreamReader("\LLOrganizer" + "\" + ProfileName + dbs + "Affiliations-Church.txt")
                    Dim ReadChunk As String
                    ' The first pass reads the whole file. The second pass gets an empty string,
                    ' which VB treats as equal to Nothing, so the loop stops. A file holding
                    ' "abc" becomes "abc".
                    Do
                        ReadChunk = sreader.ReadToEnd()
                        SaveInfo = SaveInfo + ReadChunk

                    Loop Until ReadChunk = Nothing
                Catch ex As Exception
                    ' Any open or read failure, such as a missing file, shows its message and
                    ' returns. The Finally block still runs first and closes the reader, and
                    ' ViewBox keeps whatever it showed before.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    ' sreader stays Nothing when the constructor threw, so this check skips Close
                    ' in that case.
                    If Not sreader Is Nothing Then sreader.Close()
                End Try
                ' The timestamp is taken from the same path that was just read. CStr formats it
                ' with the current culture's date and time settings.
                Dim FileDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" + "\" + ProfileName + dbs + "Affiliations-Church.txt")
                MessageBox.Show(CStr(FileDate), "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' ViewBox is made visible and gets the whole file text, replacing whatever it held
                ' before.
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SaveInfo
                ' With a form loaded, Tools, New, Open and the open/existing toolbar buttons are
                ' disabled, and Save is enabled in both the menu and the toolbar.
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf LLFile <> String.Empty Then
                ' A match here loads the file of the same name from the shared template folder
                ' instead of a profile copy.
                If NewFormIndex <> -1 Then
                    Dim SaveInfo As String = ""
                    Dim sreader As StreamReader = Nothing
                    Try
                        ' This path does not include the profile name, so every profile gets the
                        ' same template text.
                        sreader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\Affiliations-Church.txt")
                        Dim ReadChunk As String
                        ' This is the same read loop as in the profile branch. An empty template
                        ' returns an empty string on the first pass, which ends the loop with
                        ' SaveInfo still empty.
                        Do
                            ReadChunk = sreader.ReadToEnd()
                            SaveInfo = SaveInfo + ReadChunk
                        Loop Until ReadChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sreader Is Nothing Then sreader.Close()
                    End Try
                    ' The template's timestamp is not shown. Only its text goes into the pane.
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = SaveInfo
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' By this point only Print and TextBox3 have changed. The pane, Save and the
                    ' other menu items keep their earlier state.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' Runs after either load branch. The profile branch already set these three, so they
            ' matter here mainly for the template branch.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Runs on every path except the not-found notice. Delete and Close end up available,
        ' and Print was already enabled at the top.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Clubs form, with the same flow as the Church handler and Affiliations-Clubs.txt in every
    ''' literal. The handlers share no helper, so a change to the flow has to be made in each one.
    ''' </summary>
    Private Sub muAfflClubs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muAfflClubs.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim newshare As New ShareClass
        newshare.LGForm = "Affiliations-Clubs.txt"
        TextBox3.Clear()
        TextBox3.Text = "Affiliations-Clubs.txt"
        Dim LLFile As String = "Affiliations-Clubs.txt"
        If LLFile <> String.Empty Then
            ' Matching ignores case, so "AFFILIATIONS-CLUBS.TXT" in the list still counts as a
            ' hit.
            Dim FormIndex As Integer = FormListBox.FindStringExact(LLFile)
            Dim NewFormIndex As Integer = NewFormBox.FindStringExact(LLFile)
            If FormIndex <> -1 Then
                Dim SaveInfo As String = ""
                Dim sreader As StreamReader = Nothing
                Dim dbs As String = ShareClass.BkSlsh
                ' SharedValue supplies the profile folder name. If it is empty, the path becomes
                ' \LLOrganizer\ followed directly by BkSlsh and the file name.
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    sreader = New System.IO.StreamReader("\LLOrganizer" + "\" + ProfileName + dbs + "Affiliations-Clubs.txt")
                    Dim ReadChunk As String
                    ' Ends on the second pass, when ReadToEnd returns an empty string. The text
                    ' is the file as saved.
                    Do
                        ReadChunk = sreader.ReadToEnd()
                        SaveInfo = SaveInfo + ReadChunk

                    Loop Until ReadChunk = Nothing
                Catch ex As Exception
                    ' Finally closes the reader before this Exit Sub takes effect, so an early
                    ' return leaves no file handle open.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sreader Is Nothing Then sreader.Close()
                End Try
                ' The same path string is rebuilt here. Changing it in one place but not the other
                ' would show the date of a different file.
                Dim FileDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" + "\" + ProfileName + dbs + "Affiliations-Clubs.txt")
                MessageBox.Show(CStr(FileDate), "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SaveInfo
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf LLFile <> String.Empty Then
                ' Only reached when the profile has no Clubs file; the template then fills the
                ' pane.
                If NewFormIndex <> -1 Then
                    Dim SaveInfo As String = ""
                    Dim sreader As StreamReader = Nothing
                    Try
                        ' The template path is absolute from the drive root and does not depend on
                        ' the profile.
                        sreader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\Affiliations-Clubs.txt")
                        Dim ReadChunk As String
                        Do
                            ReadChunk = sreader.ReadToEnd()
                            SaveInfo = SaveInfo + ReadChunk
                        Loop Until ReadChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sreader Is Nothing Then sreader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = SaveInfo
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Exiting here skips the closing block, so Delete and Close keep their earlier
                    ' state.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' This repeats what each load branch set, so all three buttons end in the same state
        ' whichever file was loaded.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Associations form, handled like Church with Affiliations-Assns.txt in each literal.
    ''' </summary>
    Private Sub muAfflAssns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muAfflAssns.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim newshare As New ShareClass
        newshare.LGForm = "Affiliations-Assns.txt"
        TextBox3.Clear()
        TextBox3.Text = "Affiliations-Assns.txt"
        Dim LLFile As String = "Affiliations-Assns.txt"
        If LLFile <> String.Empty Then
            Dim FormIndex As Integer = FormListBox.FindStringExact(LLFile)
            Dim NewFormIndex As Integer = NewFormBox.FindStringExact(LLFile)
            ' An index of 0, the first list entry, counts as found; only -1 means absent.
            If FormIndex <> -1 Then
                Dim SaveInfo As String = ""
                Dim sreader As StreamReader = Nothing
                Dim dbs As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' The profile folder comes from the shared ShareClass members read just above,
                    ' so switching profiles changes which copy is opened here.
                    sreader = New System.IO.StreamReader("\LLOrganizer" + "\" + ProfileName + dbs + "Affiliations-Assns.txt")
                    Dim ReadChunk As String
                    ' One ReadToEnd returns the whole remaining file. The second pass returns an
                    ' empty string, which compares equal to Nothing and stops the loop.
                    Do
                        ReadChunk = sreader.ReadToEnd()
                        SaveInfo = SaveInfo + ReadChunk

                    Loop Until ReadChunk = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sreader Is Nothing Then sreader.Close()
                End Try
                ' The Last Update box is modal, so the text appears in ViewBox only after the user
                ' dismisses it.
                Dim FileDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" + "\" + ProfileName + dbs + "Affiliations-Assns.txt")
                MessageBox.Show(CStr(FileDate), "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SaveInfo
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf LLFile <> String.Empty Then
                ' When both lists contain the name, this branch is never reached, because the
                ' profile copy wins.
                If NewFormIndex <> -1 Then
                    Dim SaveInfo As String = ""
                    Dim sreader As StreamReader = Nothing
                    Try
                        sreader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\Affiliations-Assns.txt")
                        Dim ReadChunk As String
                        Do
                            ReadChunk = sreader.ReadToEnd()
                            SaveInfo = SaveInfo + ReadChunk
                        Loop Until ReadChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sreader Is Nothing Then sreader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = SaveInfo
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' The notice asks the user to create or open a profile, because neither the
                    ' profile nor the templates list this form.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Close is shown again here. Both load branches already showed it, so this line changes
        ' nothing on those paths.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
#End Region

#Region "Personal Forms"
    ''' <summary>
    ''' Burial form from the Personal group, following the same profile-then-template lookup.
    ''' </summary>
    Private Sub muPersBurial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muPersBurial.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim newshare As New ShareClass
        newshare.LGForm = "Personal-Burial.txt"
        TextBox3.Clear()
        TextBox3.Text = "Personal-Burial.txt"
        Dim LLFile As String = "Personal-Burial.txt"
        If LLFile <> String.Empty Then
            Dim FormIndex As Integer = FormListBox.FindStringExact(LLFile)
            Dim NewFormIndex As Integer = NewFormBox.FindStringExact(LLFile)
            ' A profile hit reads the user's saved Burial text. Otherwise the template is the
            ' fallback.
            If FormIndex <> -1 Then
                Dim SaveInfo As String = ""
                Dim sreader As StreamReader = Nothing
                Dim dbs As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' The reader is declared outside the Try so that Finally can see it and close
                    ' it.
                    sreader = New System.IO.StreamReader("\LLOrganizer" + "\" + ProfileName + dbs + "Personal-Burial.txt")
                    Dim ReadChunk As String
                    Do
                        ReadChunk = sreader.ReadToEnd()
                        SaveInfo = SaveInfo + ReadChunk

                    Loop Until ReadChunk = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sreader Is Nothing Then sreader.Close()
                End Try
                ' A file saved just before this runs would show that save's time in the box.
                Dim FileDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" + "\" + ProfileName + dbs + "Personal-Burial.txt")
                MessageBox.Show(CStr(FileDate), "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SaveInfo
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf LLFile <> String.Empty Then
                If NewFormIndex <> -1 Then
                    Dim SaveInfo As String = ""
                    Dim sreader As StreamReader = Nothing
                    Try
                        ' A missing or unreadable template lands in the Catch below. Its message
                        ' is shown, and ViewBox is left as it was.
                        sreader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\Personal-Burial.txt")
                        Dim ReadChunk As String
                        Do
                            ReadChunk = sreader.ReadToEnd()
                            SaveInfo = SaveInfo + ReadChunk
                        Loop Until ReadChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sreader Is Nothing Then sreader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = SaveInfo
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Returns before the closing block, leaving Export, Import, Delete and Close
                    ' untouched.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Export and Import are disabled while a single form is shown. Delete and Close become
        ' available.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
#End Region

#Region "Insurance Forms"
    ''' <summary>
    ''' Miscellaneous insurance form, handled like the others with Insurance-Misc.txt.
    ''' </summary>
    Private Sub muInsMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInsMisc.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim newshare As New ShareClass
        newshare.LGForm = "Insurance-Misc.txt"
        TextBox3.Clear()
        TextBox3.Text = "Insurance-Misc.txt"
        Dim LLFile As String = "Insurance-Misc.txt"
        If LLFile <> String.Empty Then
            Dim FormIndex As Integer = FormListBox.FindStringExact(LLFile)
            Dim NewFormIndex As Integer = NewFormBox.FindStringExact(LLFile)
            ' FormListBox and NewFormBox must already be filled when this runs. With empty lists
            ' both indexes are -1 and the not-found notice appears.
            If FormIndex <> -1 Then
                Dim SaveInfo As String = ""
                Dim sreader As StreamReader = Nothing
                Dim dbs As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' The path is built as "\LLOrganizer" + "\" + profile + BkSlsh + name. With
                    ' profile Smith it begins "\LLOrganizer\Smith".
                    sreader = New System.IO.StreamReader("\LLOrganizer" + "\" + ProfileName + dbs + "Insurance-Misc.txt")
                    Dim ReadChunk As String
                    Do
                        ReadChunk = sreader.ReadToEnd()
                        SaveInfo = SaveInfo + ReadChunk

                    Loop Until ReadChunk = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sreader Is Nothing Then sreader.Close()
                End Try
                Dim FileDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" + "\" + ProfileName + dbs + "Insurance-Misc.txt")
                MessageBox.Show(CStr(FileDate), "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SaveInfo
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf LLFile <> String.Empty Then
                If NewFormIndex <> -1 Then
                    Dim SaveInfo As String = ""
                    Dim sreader As StreamReader = Nothing
                    Try
                        ' The template file name must match the NewFormBox entry exactly, apart
                        ' from case, or the read fails and the exception message is shown.
                        sreader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\Insurance-Misc.txt")
                        Dim ReadChunk As String
                        Do
                            ReadChunk = sreader.ReadToEnd()
                            SaveInfo = SaveInfo + ReadChunk
                        Loop Until ReadChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sreader Is Nothing Then sreader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = SaveInfo
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' The notice title and text are shared by all six handlers.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Homeowners insurance form, with Insurance-Homeowners.txt in each literal.
    ''' </summary>
    Private Sub muInsHomOwnrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInsHomOwnrs.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim newshare As New ShareClass
        newshare.LGForm = "Insurance-Homeowners.txt"
        TextBox3.Clear()
        TextBox3.Text = "Insurance-Homeowners.txt"
        Dim LLFile As String = "Insurance-Homeowners.txt"
        If LLFile <> String.Empty Then
            Dim FormIndex As Integer = FormListBox.FindStringExact(LLFile)
            Dim NewFormIndex As Integer = NewFormBox.FindStringExact(LLFile)
            ' The profile copy is preferred. The template is read only when the profile list lacks
            ' this name.
            If FormIndex <> -1 Then
                Dim SaveInfo As String = ""
                Dim sreader As StreamReader = Nothing
                Dim dbs As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' Encoding detection is left to the StreamReader default, and the text goes to
                    ' ViewBox unchanged.
                    sreader = New System.IO.StreamReader("\LLOrganizer" + "\" + ProfileName + dbs + "Insurance-Homeowners.txt")
                    Dim ReadChunk As String
                    Do
                        ReadChunk = sreader.ReadToEnd()
                        SaveInfo = SaveInfo + ReadChunk

                    Loop Until ReadChunk = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sreader Is Nothing Then sreader.Close()
                End Try
                ' The read above succeeded, so this timestamp is for a file that was just opened.
                Dim FileDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" + "\" + ProfileName + dbs + "Insurance-Homeowners.txt")
                MessageBox.Show(CStr(FileDate), "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SaveInfo
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf LLFile <> String.Empty Then
                ' Reached only when FormListBox has no Homeowners entry. The NewFormBox result
                ' then decides between the template and the notice.
                If NewFormIndex <> -1 Then
                    Dim SaveInfo As String = ""
                    Dim sreader As StreamReader = Nothing
                    Try
                        ' The template text fills ViewBox, and Save is enabled below, but no Last
                        ' Update box is shown.
                        sreader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\Insurance-Homeowners.txt")
                        Dim ReadChunk As String
                        Do
                            ReadChunk = sreader.ReadToEnd()
                            SaveInfo = SaveInfo + ReadChunk
                        Loop Until ReadChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sreader Is Nothing Then sreader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = SaveInfo
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Neither list names the file, so the pane is left unchanged. The handler
                    ' ends here, so Delete and Close stay as they were; Print was enabled at the top.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' The template branch sets no Export, Import or Delete state itself, so this block
            ' supplies it.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Final state after any successful load: Export and Import off, Delete on, Close visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
#End Region

End Class
