' Six menu handlers on the main form each open one fixed text form in ViewBox for viewing and
' editing. Each handler records the form name in ShareClass.LGForm and TextBox3, then looks the
' name up in FormListBox first and NewFormBox second. A match in FormListBox reads the profile
' copy from a folder built from ShareClass.SharedValue and ShareClass.BkSlsh and shows its last
' write time. A match only in NewFormBox reads the shared template instead, and no match shows a
' notice and stops. After either successful read, the handler disables menus and buttons that
' would start another open, new or tools action, and enables save, delete and close.
Imports System.IO

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Buttons"

    'Insurance

    Private Sub muInsAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInsAuto.Click
        ' Runs for the Insurance Auto menu item. Printing is switched on before any lookup, so it
        ' stays on after every exit, including the not-found notice and a read error.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' The file name is also the list entry that is searched for, so it must match an item in
        ' FormListBox or NewFormBox exactly, apart from letter case, which FindStringExact
        ' ignores.
        Dim SelectedForm As String = "Insurance-Auto.txt"
        Dim FN As String
        ' This is set before the file is read, so LGForm names this form even if the read then
        ' fails.
        ShareClass.LGForm = SelectedForm 'sets the LGForm flag which determines what gets printed
        TextBox3.Clear()
        ' TextBox3 shows the chosen form even when neither list contains it.
        TextBox3.Text = SelectedForm
        FN = SelectedForm

        ' SelectedForm is a non-empty constant, so this test and the ElseIf below always pass, and
        ' the two list lookups alone decide the path.
        If FN <> String.Empty Then
            ' Both indexes are computed up front, and FindStringExact returns -1 when no item
            ' matches. FormListBox is tested first, so a form listed in both boxes opens the
            ' profile copy rather than the template.
            Dim index As Integer = FormListBox.FindStringExact(FN)
            Dim newIndex As Integer = NewFormBox.FindStringExact(FN)
            If index <> -1 Then
                Dim strFileText As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                ' The path is "\LLOrganizer\" & SharedValue & BkSlsh & file name. For example,
                ' with SharedValue "A" and BkSlsh "\", the file read is
                ' \LLOrganizer\A\Insurance-Auto.txt. The leading backslash roots the path at the
                ' current drive.
                Dim LLOrg As String = ShareClass.SharedValue
                ' The reader starts as Nothing, so if the constructor throws, for a missing folder
                ' or file, Finally skips Close.
                Dim strmReader As StreamReader
                Try
                    strmReader = New StreamReader("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                    Dim strLine As String
                    ' The first ReadToEnd returns the whole file and the second returns "". VB
                    ' treats "" = Nothing as True, so the loop runs exactly twice. A file holding
                    ' "Policy" reaches the editor as "Policy".
                    Do
                        strLine = strmReader.ReadToEnd
                        strFileText = strFileText & strLine
                    Loop Until strLine = Nothing
                Catch ex As Exception
                    ' On any read error the message is shown and the handler returns after Finally
                    ' closes the reader. ViewBox and the edit buttons keep their earlier state,
                    ' while print stays on.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not strmReader Is Nothing Then strmReader.Close()
                End Try
                Dim CrDt As DateTime
                ' The time is read from the same path after the reader is closed. CrDt is
                ' converted to its string form for the message box, which the user must dismiss
                ' before the text appears.
                CrDt = System.IO.File.GetLastWriteTime("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                MessageBox.Show(CrDt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing and then assigning replaces whatever form was shown before.
                ViewBox.Clear()
                ViewBox.Visible = True

                ViewBox.Text = strFileText
                ' While a form is open, the menus and buttons that would start another open, new
                ' or tools action are disabled, close is shown and saving is enabled.
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True

                ' For the profile copy, export and import are turned off and delete on. The lines
                ' after this If block set the same values again.
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf FN <> String.Empty Then
                ' This is reached only when the form is not in FormListBox; the template from the
                ' shared folder under Program Files is opened instead.
                If newIndex <> -1 Then
                    Dim strFileText As String = ""
                    Dim strmReader As StreamReader
                    Try
                        ' The template path is fixed and does not use SharedValue or BkSlsh. This
                        ' branch shows no last update time.
                        strmReader = New StreamReader("\Program Files\Common Files\LG Templates\" & SelectedForm)
                        Dim strLine As String
                        ' This is the same two-pass read as in the profile branch: the whole file
                        ' first, then an empty string that ends the loop.
                        Do
                            strLine = strmReader.ReadToEnd
                            strFileText = strFileText & strLine
                        Loop Until strLine = Nothing
                    Catch ex As Exception
                        ' A failed template read shows its message and returns, leaving the
                        ' earlier view and buttons in place.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not strmReader Is Nothing Then strmReader.Close()
                    End Try

                    ' The template text replaces any previously shown form.
                    ViewBox.Clear()
                    ViewBox.Visible = True

                    ViewBox.Text = strFileText
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    ' Unlike the profile branch, this branch does not set delete, export or
                    ' import; the lines after this If block set them.
                    btnLgClose.Visible = True

                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Neither list has the form, so the notice is shown and the handler returns
                    ' before the lines below. Delete, export, import and close keep their previous
                    ' state, while print, LGForm and TextBox3 stay as set above.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' These lines run after either successful read and leave export and import off and
            ' delete on.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False

            btnTbDel.Enabled = True

        End If
        ' These run on every path except the not-found notice. Export and import end disabled,
        ' and delete and close end available, whichever copy opened.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False

        btnTbDel.Enabled = True
        ' Close is made visible on both success paths, so the final state does not depend on which
        ' copy was opened.
        btnLgClose.Visible = True
    End Sub

    Private Sub muInsRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInsRec.Click
        ' Handles the Insurance Recreational item with the same flow: profile copy first, then
        ' template, then the not-found notice.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' Nothing loads unless this exact name appears in FormListBox or NewFormBox.
        Dim SelectedForm As String = "Insurance-Recreational.txt"
        Dim FN As String
        ShareClass.LGForm = SelectedForm 'sets the LGForm flag which determines what gets printed
        TextBox3.Clear()
        TextBox3.Text = SelectedForm
        FN = SelectedForm

        If FN <> String.Empty Then
            ' A match in FormListBox takes precedence; NewFormBox matters only when FormListBox
            ' has no such item.
            Dim index As Integer = FormListBox.FindStringExact(FN)
            Dim newIndex As Integer = NewFormBox.FindStringExact(FN)
            If index <> -1 Then
                Dim strFileText As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim LLOrg As String = ShareClass.SharedValue
                Dim strmReader As StreamReader
                Try
                    ' For example, with SharedValue "B" and BkSlsh "\", this opens
                    ' \LLOrganizer\B\Insurance-Recreational.txt.
                    strmReader = New StreamReader("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                    Dim strLine As String
                    ' This runs twice: once for the whole file, once for "", which VB compares
                    ' equal to Nothing. The text is the file as saved.
                    Do
                        strLine = strmReader.ReadToEnd
                        strFileText = strFileText & strLine
                    Loop Until strLine = Nothing
                Catch ex As Exception
                    ' A read error returns here, after print and LGForm are already set.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not strmReader Is Nothing Then strmReader.Close()
                End Try
                Dim CrDt As DateTime
                ' The last write time shown belongs to the profile file, not to any template.
                CrDt = System.IO.File.GetLastWriteTime("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                MessageBox.Show(CrDt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True

                ViewBox.Text = strFileText
                ' Open, new and tools actions stay disabled until other code enables them again.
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
            ElseIf FN <> String.Empty Then
                If newIndex <> -1 Then
                    Dim strFileText As String = ""
                    Dim strmReader As StreamReader
                    Try
                        ' Only this branch reads from the shared template folder, and it shows no
                        ' last update time.
                        strmReader = New StreamReader("\Program Files\Common Files\LG Templates\" & SelectedForm)
                        Dim strLine As String
                        Do
                            strLine = strmReader.ReadToEnd
                            strFileText = strFileText & strLine
                        Loop Until strLine = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not strmReader Is Nothing Then strmReader.Close()
                    End Try

                    ViewBox.Clear()
                    ViewBox.Visible = True

                    ViewBox.Text = strFileText
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True

                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Returning here skips the lines after End If, so delete and close keep their
                    ' earlier state.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' After a successful read from either source, export and import end off and delete on.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False

            btnTbDel.Enabled = True

        End If
        ' These run on every path except the not-found notice.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False

        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    'Investment
    Private Sub muInvstMisc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles muInvstMisc.Click
        ' Handles the Investments Misc item, following the same lookup order and control changes
        ' as the insurance handlers.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' The constant file name is the search key for both lists and the last part of both file
        ' paths.
        Dim SelectedForm As String = "Investments-Misc.txt"
        Dim FN As String
        ShareClass.LGForm = SelectedForm 'sets the LGForm flag which determines what gets printed
        TextBox3.Clear()
        TextBox3.Text = SelectedForm
        FN = SelectedForm

        If FN <> String.Empty Then
            ' FindStringExact matches the whole item text without regard to case, so
            ' "investments-misc.txt" in the list would also match.
            Dim index As Integer = FormListBox.FindStringExact(FN)
            Dim newIndex As Integer = NewFormBox.FindStringExact(FN)
            If index <> -1 Then
                Dim strFileText As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim LLOrg As String = ShareClass.SharedValue
                Dim strmReader As StreamReader
                Try
                    ' With SharedValue "C" and BkSlsh "\", this reads
                    ' \LLOrganizer\C\Investments-Misc.txt.
                    strmReader = New StreamReader("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                    Dim strLine As String
                    ' This runs twice; the text is the file as saved.
                    Do
                        strLine = strmReader.ReadToEnd
                        strFileText = strFileText & strLine
                    Loop Until strLine = Nothing
                Catch ex As Exception
                    ' On failure the handler stops here, and the text box keeps whatever it showed
                    ' before.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not strmReader Is Nothing Then strmReader.Close()
                End Try
                Dim CrDt As DateTime
                ' The same path is read again for its timestamp after the reader is closed.
                CrDt = System.IO.File.GetLastWriteTime("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                MessageBox.Show(CrDt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True

                ViewBox.Text = strFileText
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
            ElseIf FN <> String.Empty Then
                If newIndex <> -1 Then
                    Dim strFileText As String = ""
                    Dim strmReader As StreamReader
                    Try
                        ' When the form is missing from the profile list but present in
                        ' NewFormBox, the template is read from the fixed shared folder.
                        strmReader = New StreamReader("\Program Files\Common Files\LG Templates\" & SelectedForm)
                        Dim strLine As String
                        Do
                            strLine = strmReader.ReadToEnd
                            strFileText = strFileText & strLine
                        Loop Until strLine = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not strmReader Is Nothing Then strmReader.Close()
                    End Try

                    ViewBox.Clear()
                    ViewBox.Visible = True

                    ViewBox.Text = strFileText
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' With no match in either list, the handler stops before the export, import,
                    ' delete and close updates.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            btnTbExp.Enabled = False
            btnTbImp.Enabled = False

            btnTbDel.Enabled = True

        End If
        ' These run on every path except the not-found notice.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False

        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    'Household
    Private Sub muHsldSubsc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles muHsldSubsc.Click
        ' Handles the Household Subscriptions item and shares its control changes with every other
        ' handler in this region.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim SelectedForm As String = "Household-Subscriptions.txt"
        Dim FN As String
        ' The print path reads LGForm, so it is set here even though the form may not load.
        ShareClass.LGForm = SelectedForm 'sets the LGForm flag which determines what gets printed
        TextBox3.Clear()
        TextBox3.Text = SelectedForm
        FN = SelectedForm

        If FN <> String.Empty Then
            ' The profile list is searched before the template list, which decides which copy the
            ' user edits.
            Dim index As Integer = FormListBox.FindStringExact(FN)
            Dim newIndex As Integer = NewFormBox.FindStringExact(FN)
            If index <> -1 Then
                Dim strFileText As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim LLOrg As String = ShareClass.SharedValue
                Dim strmReader As StreamReader
                Try
                    ' With SharedValue "D" and BkSlsh "\", this opens
                    ' \LLOrganizer\D\Household-Subscriptions.txt.
                    strmReader = New StreamReader("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                    Dim strLine As String
                    ' This runs twice; the text is the file as saved.
                    Do
                        strLine = strmReader.ReadToEnd
                        strFileText = strFileText & strLine
                    Loop Until strLine = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not strmReader Is Nothing Then strmReader.Close()
                End Try
                Dim CrDt As DateTime
                CrDt = System.IO.File.GetLastWriteTime("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                ' The timestamp message blocks until the user closes it, then the form text is
                ' shown.
                MessageBox.Show(CrDt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True

                ViewBox.Text = strFileText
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
            ElseIf FN <> String.Empty Then
                If newIndex <> -1 Then
                    Dim strFileText As String = ""
                    Dim strmReader As StreamReader
                    Try
                        ' The template is read without the profile folder and without a last
                        ' update message.
                        strmReader = New StreamReader("\Program Files\Common Files\LG Templates\" & SelectedForm)
                        Dim strLine As String
                        Do
                            strLine = strmReader.ReadToEnd
                            strFileText = strFileText & strLine
                        Loop Until strLine = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not strmReader Is Nothing Then strmReader.Close()
                    End Try

                    ViewBox.Clear()
                    ViewBox.Visible = True

                    ViewBox.Text = strFileText
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' When the form is not found in either list, only print, LGForm and TextBox3
                    ' have changed.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            btnTbExp.Enabled = False
            btnTbImp.Enabled = False

            btnTbDel.Enabled = True

        End If
        ' These run on every path except the not-found notice.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False

        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    Private Sub muHsldPestCon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles muHsldPestCon.Click
        ' Handles the Household Pest Control item, following the same profile-then-template order.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim SelectedForm As String = "Household-PestControl.txt"
        Dim FN As String
        ' LGForm is set before the lookup, so it names this form even when nothing loads.
        ShareClass.LGForm = SelectedForm 'sets the LGForm flag which determines what gets printed
        TextBox3.Clear()
        TextBox3.Text = SelectedForm
        FN = SelectedForm

        If FN <> String.Empty Then
            ' An index of -1 from both lookups leads to the not-found notice below.
            Dim index As Integer = FormListBox.FindStringExact(FN)
            Dim newIndex As Integer = NewFormBox.FindStringExact(FN)
            If index <> -1 Then
                Dim strFileText As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim LLOrg As String = ShareClass.SharedValue
                Dim strmReader As StreamReader
                Try
                    ' With SharedValue "E" and BkSlsh "\", this reads
                    ' \LLOrganizer\E\Household-PestControl.txt.
                    strmReader = New StreamReader("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                    Dim strLine As String
                    ' This runs twice; the text is the file as saved.
                    Do
                        strLine = strmReader.ReadToEnd
                        strFileText = strFileText & strLine
                    Loop Until strLine = Nothing
                Catch ex As Exception
                    ' Finally still closes the reader before this return takes effect.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not strmReader Is Nothing Then strmReader.Close()
                End Try
                Dim CrDt As DateTime
                CrDt = System.IO.File.GetLastWriteTime("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                MessageBox.Show(CrDt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True

                ViewBox.Text = strFileText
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
            ElseIf FN <> String.Empty Then
                If newIndex <> -1 Then
                    Dim strFileText As String = ""
                    Dim strmReader As StreamReader
                    Try
                        ' This branch is used only when the profile list lacks the form and
                        ' NewFormBox has it.
                        strmReader = New StreamReader("\Program Files\Common Files\LG Templates\" & SelectedForm)
                        Dim strLine As String
                        Do
                            strLine = strmReader.ReadToEnd
                            strFileText = strFileText & strLine
                        Loop Until strLine = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not strmReader Is Nothing Then strmReader.Close()
                    End Try

                    ViewBox.Clear()
                    ViewBox.Visible = True

                    ViewBox.Text = strFileText
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Returning here skips the lines after End If.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            btnTbExp.Enabled = False
            btnTbImp.Enabled = False

            btnTbDel.Enabled = True

        End If
        ' These run on every path except the not-found notice.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False

        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    'Personal
    Private Sub muPersMisc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles muPersMisc.Click
        ' Handles the Personal Misc item with the same control flow as the other five handlers.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim SelectedForm As String = "Personal-Misc.txt"
        Dim FN As String
        ' LGForm is set whether or not the file is later found or read.
        ShareClass.LGForm = SelectedForm 'sets the LGForm flag which determines what gets printed
        TextBox3.Clear()
        TextBox3.Text = SelectedForm
        FN = SelectedForm

        If FN <> String.Empty Then
            ' When the form appears in both lists, the profile copy wins because FormListBox is
            ' checked first.
            Dim index As Integer = FormListBox.FindStringExact(FN)
            Dim newIndex As Integer = NewFormBox.FindStringExact(FN)
            If index <> -1 Then
                Dim strFileText As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim LLOrg As String = ShareClass.SharedValue
                Dim strmReader As StreamReader
                Try
                    ' With SharedValue "F" and BkSlsh "\", this opens
                    ' \LLOrganizer\F\Personal-Misc.txt.
                    strmReader = New StreamReader("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                    Dim strLine As String
                    ' This runs twice; the text is the file as saved.
                    Do
                        strLine = strmReader.ReadToEnd
                        strFileText = strFileText & strLine
                    Loop Until strLine = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not strmReader Is Nothing Then strmReader.Close()
                End Try
                Dim CrDt As DateTime
                CrDt = System.IO.File.GetLastWriteTime("\LLOrganizer\" & LLOrg & BkSlsh & SelectedForm)
                ' The last write time appears only for profile copies, before the text is placed
                ' in ViewBox.
                MessageBox.Show(CrDt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True

                ViewBox.Text = strFileText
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
            ElseIf FN <> String.Empty Then
                If newIndex <> -1 Then
                    Dim strFileText As String = ""
                    Dim strmReader As StreamReader
                    Try
                        ' Templates come from the fixed shared folder and are shown without a
                        ' timestamp.
                        strmReader = New StreamReader("\Program Files\Common Files\LG Templates\" & SelectedForm)
                        Dim strLine As String
                        Do
                            strLine = strmReader.ReadToEnd
                            strFileText = strFileText & strLine
                        Loop Until strLine = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not strmReader Is Nothing Then strmReader.Close()
                    End Try

                    ViewBox.Clear()
                    ViewBox.Visible = True

                    ViewBox.Text = strFileText
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' The notice ends the handler, leaving delete, export, import and close
                    ' unchanged.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            btnTbExp.Enabled = False
            btnTbImp.Enabled = False

            btnTbDel.Enabled = True

        End If
        ' These run on every path except the not-found notice.
        btnTbExp.Enabled = False
        ' Export and import end disabled after either successful read.
        btnTbImp.Enabled = False

        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

#End Region

End Class
