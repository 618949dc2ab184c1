' Opens one fixed text sheet into ViewBox from each of six menu handlers. Each handler puts the
' sheet's file name in ShareClass.LGForm and TextBox3. It then looks in FormListBox for a saved
' copy, read from a profile folder built from ShareClass.SharedValue and ShareClass.BkSlsh. If
' that fails, it looks in NewFormBox for a template from the shared template folder. Only a saved
' copy also reports its last write time. Once a sheet is shown, print, save, delete and btnLgClose
' are on and muTools, muNew, the open controls, export and import are off; the handlers differ
' only in the file name.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form
#Region " Banking Forms "
    ''' <summary>
    ''' Opens the savings sheet. The user's saved copy is preferred over the blank template:
    ''' FormListBox is searched first, and NewFormBox only when the saved copy is not listed. Delete
    ''' and the Close button end up available only when one of them opens.
    ''' </summary>
    Private Sub muBnkSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muBnkSav.Click
        ' Print is turned on before any lookup. It stays on even when the read fails or the
        ' not-found message ends the handler.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim Selction As String = Nothing
        Dim SvsFm As String = "Banking-Savings.txt"
        ' LGForm and TextBox3 take the name before the lookup, so both hold "Banking-Savings.txt"
        ' even if neither list has it.
        ShareClass.LGForm = SvsFm
        TextBox3.Clear()
        TextBox3.Text = SvsFm
        Selction = SvsFm
        ' Selction was just given a fixed nonempty name, so this test passes and both list lookups
        ' run.
        If Selction <> String.Empty Then
            ' FindStringExact compares the whole item text and returns -1 when no item matches.
            ' Both indexes are taken here, but RpsDplIdx is only consulted when DplIdx is -1.
            Dim DplIdx As Integer = FormListBox.FindStringExact(Selction)
            Dim RpsDplIdx As Integer = NewFormBox.FindStringExact(Selction)
            If DplIdx <> -1 Then
                Dim strmFile As String = ""
                Dim sReader As System.IO.StreamReader
                Dim sRwTxt As String
                ' Both values are read from ShareClass at click time, so the path uses whatever
                ' they hold at that moment.
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' With ProfileName "Home", the file opened is "\LLOrganizer\Home", then
                    ' BkSlsh, then "Banking-Savings.txt". The leading backslash roots the path at
                    ' the current drive.
                    sReader = New System.IO.StreamReader("\LLOrganizer" & "\" & ProfileName & BkSlsh & SvsFm)
                    ' The first ReadToEnd returns the whole file and the second returns an empty
                    ' string, which VB treats as equal to Nothing, so the loop runs twice. A file
                    ' holding "Acct 12" becomes "Acct 12", so the ViewBox text is the file as saved.
                    Do
                        sRwTxt = sReader.ReadToEnd
                        strmFile &= sRwTxt
                    Loop While sRwTxt <> Nothing
                Catch ex As Exception
                    ' A failed open or read shows the exception text and returns at once. ViewBox
                    ' and the save and lock-out controls keep their previous state, although
                    ' print, LGForm and TextBox3 have already changed.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    ' sReader is still Nothing when the constructor throws, so this check skips
                    ' Close for a reader that was never created.
                    If Not sReader Is Nothing Then sReader.Close()
                End Try
                ' The same path is rebuilt here, so the date belongs to the file whose text was
                ' just read.
                Dim Dt As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" & "\" & ProfileName & BkSlsh & SvsFm)
                ' Dt is passed where text is expected, so VB converts it to a string for the
                ' message body. This dialog appears only on the saved-copy branch.
                MessageBox.Show(Dt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing first means the new text replaces whatever sheet ViewBox showed before.
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strmFile
                ' These lock out the tools, new and open choices and turn saving on while the
                ' sheet is in ViewBox. The template branch below sets the same states.
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                ' The lines after this If set export, import and delete to the same values again,
                ' so changing them here alone has no visible effect.
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf Selction <> String.Empty Then
                ' Reached only when FormListBox lacks the name. A template is read only if
                ' NewFormBox lists the very same file name.
                If RpsDplIdx <> -1 Then
                    Dim strmFile2 As String = ""
                    Dim sReader As System.IO.StreamReader
                    Dim sRwTxt As String
                    Try
                        ' Templates come from one fixed folder with no profile part, unlike saved
                        ' copies.
                        sReader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates" & "\" & SvsFm)
                        Do
                            sRwTxt = sReader.ReadToEnd
                            strmFile2 &= sRwTxt
                        Loop While sRwTxt <> Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sReader Is Nothing Then sReader.Close()
                    End Try
                    ' Unlike the saved branch, no last-update dialog is shown. The template text
                    ' fills ViewBox the same way.
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strmFile2
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    ' Save is on for a template as for a saved copy. Delete is not set in this
                    ' branch but by the lines after the If.
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Shown when neither list has the name. No file is opened, and the handler ends
                    ' here, so delete and Close stay as they were.
                    MessageBox.Show( _
                              "The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
                              "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' Runs after every inner branch except the not-found message.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Runs once a sheet has opened, so export and import are off, and delete and Close
        ' available.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        ' Close was already made visible in both open branches. This repeats it on the same path.
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Same flow as the savings handler, for "Banking-Misc.txt": saved copy first, template second,
    ''' not-found message otherwise.
    ''' </summary>
    Private Sub muBKMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muBKMisc.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim Selction As String = Nothing
        Dim BkMscFm As String = "Banking-Misc.txt"
        ' The name is stored before the lookup, so LGForm and TextBox3 show "Banking-Misc.txt"
        ' even when nothing opens.
        ShareClass.LGForm = BkMscFm
        TextBox3.Clear()
        TextBox3.Text = BkMscFm
        Selction = BkMscFm
        If Selction <> String.Empty Then
            Dim DplIdx As Integer = FormListBox.FindStringExact(Selction)
            ' The template index is computed up front but used only if the saved-copy lookup gives
            ' -1.
            Dim RpsDplIdx As Integer = NewFormBox.FindStringExact(Selction)
            If DplIdx <> -1 Then
                Dim strmFile As String = ""
                Dim sReader As System.IO.StreamReader
                Dim sRwTxt As String
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' With ProfileName "Home", this opens "\LLOrganizer\Home", then BkSlsh, then
                    ' "Banking-Misc.txt".
                    sReader = New System.IO.StreamReader("\LLOrganizer" & "\" & ProfileName & BkSlsh & BkMscFm)
                    ' An empty file gives "" on the first ReadToEnd. That compares equal to
                    ' Nothing, so the loop stops after one pass and ViewBox gets an empty text.
                    Do
                        sRwTxt = sReader.ReadToEnd
                        strmFile &= sRwTxt
                    Loop While sRwTxt <> Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    ' Leaving here skips the date dialog and every control change below, so the
                    ' earlier sheet stays in ViewBox.
                    Exit Sub
                Finally
                    If Not sReader Is Nothing Then sReader.Close()
                End Try
                ' Taken after the reader is closed. Only this saved-copy branch shows it.
                Dim Dt As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" & "\" & ProfileName & BkSlsh & BkMscFm)
                MessageBox.Show(Dt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strmFile
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                ' These values are set again after the If, so this branch ends with the same
                ' export, import and delete state either way.
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf Selction <> String.Empty Then
                If RpsDplIdx <> -1 Then
                    Dim strmFile2 As String = ""
                    Dim sReader As System.IO.StreamReader
                    Dim sRwTxt As String
                    Try
                        ' Template path from the fixed folder, without a profile part.
                        sReader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates" & "\" & BkMscFm)
                        Do
                            sRwTxt = sReader.ReadToEnd
                            strmFile2 &= sRwTxt
                        Loop While sRwTxt <> Nothing
                    Catch ex As Exception
                        ' A missing or unreadable template shows the exception text and leaves the
                        ' controls unchanged.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sReader Is Nothing Then sReader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strmFile2
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Neither list has the name. The handler returns before the trailing block, so
                    ' delete and Close keep whatever state they had.
                    MessageBox.Show( _
                              "The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
                              "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Reached after either open branch, and it sets the same values as the block just above.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Opens "Employment-Contract.txt" by the same rules: a saved copy listed in FormListBox is
    ''' preferred, and a template listed in NewFormBox is used only as a fallback.
    ''' </summary>
    Private Sub muEmpContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muEmpContract.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim Selction As String = Nothing
        Dim EmpCntrct As String = "Employment-Contract.txt"
        ' Stored before the lookup, so the name remains in LGForm and TextBox3 after a failure or
        ' the not-found message.
        ShareClass.LGForm = EmpCntrct
        TextBox3.Clear()
        TextBox3.Text = EmpCntrct
        Selction = EmpCntrct
        If Selction <> String.Empty Then
            Dim DplIdx As Integer = FormListBox.FindStringExact(Selction)
            ' If both lists hold the name, the saved copy wins, because the template branch is
            ' only an Else of the first test.
            Dim RpsDplIdx As Integer = NewFormBox.FindStringExact(Selction)
            If DplIdx <> -1 Then
                Dim strmFile As String = ""
                Dim sReader As System.IO.StreamReader
                Dim sRwTxt As String
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' With ProfileName "Home", this reads "\LLOrganizer\Home", then BkSlsh, then
                    ' "Employment-Contract.txt".
                    sReader = New System.IO.StreamReader("\LLOrganizer" & "\" & ProfileName & BkSlsh & EmpCntrct)
                    Do
                        sRwTxt = sReader.ReadToEnd
                        strmFile &= sRwTxt
                    Loop While sRwTxt <> Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    ' Runs whether or not the read threw, so the file handle is released before
                    ' the date is read or the handler exits.
                    If Not sReader Is Nothing Then sReader.Close()
                End Try
                ' The date dialog uses the same rebuilt path, so a different profile value here
                ' would report a different file.
                Dim Dt As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" & "\" & ProfileName & BkSlsh & EmpCntrct)
                MessageBox.Show(Dt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strmFile
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                ' Save on and the open, new and tools choices off while this sheet is shown,
                ' matching the other handlers.
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf Selction <> String.Empty Then
                ' Only reached when the saved copy is not listed.
                If RpsDplIdx <> -1 Then
                    Dim strmFile2 As String = ""
                    Dim sReader As System.IO.StreamReader
                    Dim sRwTxt As String
                    Try
                        ' Template path from the fixed folder, without a profile part.
                        sReader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates" & "\" & EmpCntrct)
                        Do
                            sRwTxt = sReader.ReadToEnd
                            strmFile2 &= sRwTxt
                        Loop While sRwTxt <> Nothing
                    Catch ex As Exception
                        ' Template read failures report the exception text and return before
                        ' ViewBox changes.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sReader Is Nothing Then sReader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strmFile2
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Shown when neither list contains "Employment-Contract.txt". The handler then
                    ' returns with print already enabled.
                    MessageBox.Show( _
                              "The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
                              "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Final control state once a sheet has opened: export and import off, delete on, Close
        ' visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Opens "Employment-Misc.txt" with the same saved-first, template-second lookup and the same
    ''' control states as the other handlers.
    ''' </summary>
    Private Sub muEmpMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muEmpMisc.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim Selction As String = Nothing
        Dim EmpMisc As String = "Employment-Misc.txt"
        ' The name goes into LGForm and TextBox3 before the lookup, so it remains there even if
        ' nothing opens.
        ShareClass.LGForm = EmpMisc
        TextBox3.Clear()
        TextBox3.Text = EmpMisc
        Selction = EmpMisc
        If Selction <> String.Empty Then
            Dim DplIdx As Integer = FormListBox.FindStringExact(Selction)
            ' FindStringExact needs the whole item text to match. A listed name that differs in
            ' more than letter case, such as a missing ".txt", gives -1.
            Dim RpsDplIdx As Integer = NewFormBox.FindStringExact(Selction)
            If DplIdx <> -1 Then
                Dim strmFile As String = ""
                Dim sReader As System.IO.StreamReader
                Dim sRwTxt As String
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' With ProfileName "Home", this reads "\LLOrganizer\Home", then BkSlsh, then
                    ' "Employment-Misc.txt".
                    sReader = New System.IO.StreamReader("\LLOrganizer" & "\" & ProfileName & BkSlsh & EmpMisc)
                    Do
                        sRwTxt = sReader.ReadToEnd
                        strmFile &= sRwTxt
                    Loop While sRwTxt <> Nothing
                Catch ex As Exception
                    ' On an exception the text is shown and the handler ends, so no date dialog
                    ' and no control changes follow.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sReader Is Nothing Then sReader.Close()
                End Try
                ' The file has been read and closed by now. This reports its last write time from
                ' the same rebuilt path.
                Dim Dt As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" & "\" & ProfileName & BkSlsh & EmpMisc)
                MessageBox.Show(Dt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strmFile
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                ' Set here and again after the If, with the same values each time.
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf Selction <> String.Empty Then
                ' The template file name matches the listed name exactly; no profile part is added
                ' to the path.
                If RpsDplIdx <> -1 Then
                    Dim strmFile2 As String = ""
                    Dim sReader As System.IO.StreamReader
                    Dim sRwTxt As String
                    Try
                        ' Template path from the fixed folder, without a profile part.
                        sReader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates" & "\" & EmpMisc)
                        Do
                            sRwTxt = sReader.ReadToEnd
                            strmFile2 &= sRwTxt
                        Loop While sRwTxt <> Nothing
                    Catch ex As Exception
                        ' A failed template read leaves ViewBox and the save and lock-out controls
                        ' as they were.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sReader Is Nothing Then sReader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strmFile2
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' No file is touched when neither list has the name. The early return skips
                    ' the trailing control changes.
                    MessageBox.Show( _
                              "The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
                              "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Runs only after one of the two open branches has filled ViewBox.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Opens "Contact-List.txt" with the same saved-copy-then-template lookup as the banking and
    ''' employment handlers.
    ''' </summary>
    Private Sub muContactL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muContactL.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim Selction As String = Nothing
        Dim ContactL As String = "Contact-List.txt"
        ' Stored before the lookup, so LGForm and TextBox3 name this file even when the lookup
        ' fails.
        ShareClass.LGForm = ContactL
        TextBox3.Clear()
        TextBox3.Text = ContactL
        Selction = ContactL
        If Selction <> String.Empty Then
            Dim DplIdx As Integer = FormListBox.FindStringExact(Selction)
            ' Both indexes are read from the list boxes' current items, so what opens depends on
            ' what those lists hold at click time.
            Dim RpsDplIdx As Integer = NewFormBox.FindStringExact(Selction)
            If DplIdx <> -1 Then
                Dim strmFile As String = ""
                Dim sReader As System.IO.StreamReader
                Dim sRwTxt As String
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' With ProfileName "Home", this reads "\LLOrganizer\Home", then BkSlsh, then
                    ' "Contact-List.txt".
                    sReader = New System.IO.StreamReader("\LLOrganizer" & "\" & ProfileName & BkSlsh & ContactL)
                    Do
                        sRwTxt = sReader.ReadToEnd
                        strmFile &= sRwTxt
                    Loop While sRwTxt <> Nothing
                Catch ex As Exception
                    ' Read errors show the exception text and end the handler before ViewBox
                    ' changes.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sReader Is Nothing Then sReader.Close()
                End Try
                ' This date dialog appears only when the saved copy opens, never for the template.
                Dim Dt As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" & "\" & ProfileName & BkSlsh & ContactL)
                MessageBox.Show(Dt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strmFile
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                ' Save is enabled while the contact sheet is in ViewBox; tools, new and the open
                ' choices are off.
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf Selction <> String.Empty Then
                ' Reached only when FormListBox does not list "Contact-List.txt".
                If RpsDplIdx <> -1 Then
                    Dim strmFile2 As String = ""
                    Dim sReader As System.IO.StreamReader
                    Dim sRwTxt As String
                    Try
                        ' Template path from the fixed folder, without a profile part.
                        sReader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates" & "\" & ContactL)
                        Do
                            sRwTxt = sReader.ReadToEnd
                            strmFile2 &= sRwTxt
                        Loop While sRwTxt <> Nothing
                    Catch ex As Exception
                        ' A failed template read returns here, leaving the earlier controls and
                        ' ViewBox text in place.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sReader Is Nothing Then sReader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strmFile2
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Neither list holds the name. The handler shows this message and returns
                    ' before delete or Close are set.
                    MessageBox.Show( _
                              "The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
                              "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Applies to both successful branches and matches what each already set.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Opens "Investments-RealEstate.txt" by the same rules as the other five handlers.
    ''' </summary>
    Private Sub muInvstRealE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInvstRealE.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        Dim Selction As String = Nothing
        Dim RlEstteF As String = "Investments-RealEstate.txt"
        ' The name is stored before the lookup and stays stored after any failure below.
        ShareClass.LGForm = RlEstteF
        TextBox3.Clear()
        TextBox3.Text = RlEstteF
        Selction = RlEstteF
        If Selction <> String.Empty Then
            Dim DplIdx As Integer = FormListBox.FindStringExact(Selction)
            ' The saved copy is preferred. The template index matters only when DplIdx is -1.
            Dim RpsDplIdx As Integer = NewFormBox.FindStringExact(Selction)
            If DplIdx <> -1 Then
                Dim strmFile As String = ""
                Dim sReader As System.IO.StreamReader
                Dim sRwTxt As String
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Try
                    ' With ProfileName "Home", this reads "\LLOrganizer\Home", then BkSlsh, then
                    ' "Investments-RealEstate.txt".
                    sReader = New System.IO.StreamReader("\LLOrganizer" & "\" & ProfileName & BkSlsh & RlEstteF)
                    Do
                        sRwTxt = sReader.ReadToEnd
                        strmFile &= sRwTxt
                    Loop While sRwTxt <> Nothing
                Catch ex As Exception
                    ' A read error shows its message and ends the handler with ViewBox unchanged.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sReader Is Nothing Then sReader.Close()
                End Try
                ' Uses the same rebuilt path as the reader, so the date shown is for the file just
                ' loaded.
                Dim Dt As Date = System.IO.File.GetLastWriteTime("\LLOrganizer" & "\" & ProfileName & BkSlsh & RlEstteF)
                MessageBox.Show(Dt, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strmFile
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                ' The lines after the If repeat these values, so editing only these leaves the
                ' final state unchanged.
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            ElseIf Selction <> String.Empty Then
                ' Only reached when the saved copy is not listed. The template comes from the
                ' fixed folder.
                If RpsDplIdx <> -1 Then
                    Dim strmFile2 As String = ""
                    Dim sReader As System.IO.StreamReader
                    Dim sRwTxt As String
                    Try
                        ' Template path from the fixed folder, without a profile part.
                        sReader = New System.IO.StreamReader("\Program Files\Common Files\LG Templates" & "\" & RlEstteF)
                        Do
                            sRwTxt = sReader.ReadToEnd
                            strmFile2 &= sRwTxt
                        Loop While sRwTxt <> Nothing
                    Catch ex As Exception
                        ' Template read errors show the exception text and return before any
                        ' control changes.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sReader Is Nothing Then sReader.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strmFile2
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Shown when neither list has the name. No file is opened and the trailing
                    ' control block is skipped.
                    MessageBox.Show( _
                              "The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
                              "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' Final state after a real-estate sheet opens: export and import off, delete on, Close
        ' visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
#End Region
End Class
