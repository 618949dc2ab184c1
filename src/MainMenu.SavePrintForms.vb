' Loads fixed-name form text files into ViewBox, prints ViewBox, and saves its text back to disk
' for the current profile. Each of the six menu handlers records its file name in
' ShareClass.LGForm and then looks the name up in FormListBox and NewFormBox. A match in
' FormListBox reads the profile copy under \LLOrganizer\ and reports its last write time. A match
' only in NewFormBox reads the copy from the common templates folder. Either successful read fills
' ViewBox and enables saving, and muSave_Click rebuilds the profile path from ShareClass and
' overwrites that file with ViewBox.Text. The six handlers differ only in their literal file name.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Life Guard Templates "

    ''' <summary>
    ''' Loads Banking-SafetyDepBox.txt into ViewBox. The profile copy takes priority over the
    ''' template copy: a name listed in FormListBox is read from the profile folder even when
    ''' NewFormBox lists it as well.
    ''' </summary>
    Private Sub muSafetyDepBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muSafetyDepBox.Click

        ' The print controls are enabled before any lookup. They stay enabled when the file is not
        ' found or cannot be read, and printing then uses whatever ViewBox already holds.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGString As String = ("Banking-SafetyDepBox.txt")
        ' The name is stored in LGForm because muSave_Click reads LGForm back through its own new
        ' ShareClass instance to choose the file it writes.
        Dim oSF As New ShareClass
        oSF.LGForm = LGString
        ' TextBox3 changes before the lookup, so it shows the new name even on the not-found and
        ' read-error paths.
        TextBox3.Clear()
        TextBox3.Text = LGString

        Dim LGTypedString As String
        LGTypedString = LGString

        ' The name is a fixed non-empty literal, so this test and the ElseIf below pass on every
        ' call. The branch is chosen by the two list lookups alone.
        If LGTypedString <> String.Empty Then

            'Comparing the text box entry to the List Box 
            Dim lbItem As Integer = Me.FormListBox.FindStringExact(LGTypedString)

            'Comparing the text box entry to the List Box 
            Dim NLbItem As Integer = Me.NewFormBox.FindStringExact(LGTypedString)

            'If the String is Found then Populate the Form  View Box 
            If lbItem <> -1 Then

                ' FindStringExact returns the index of the first item that matches the whole name,
                ' ignoring case, or -1. Index 0 counts as found. Both lookups run before the
                ' branch test.
                Dim LineString As String = ""
                Dim rLG As String
                Dim rBS As New ShareClass
                Dim rBackSlash As String
                ' The profile path is \LLOrganizer\, then SharedValue, then BkSlsh, then the file
                ' name. With SharedValue "Jones" it is \LLOrganizer\Jones followed by BkSlsh and
                ' Banking-SafetyDepBox.txt.
                rBackSlash = rBS.BkSlsh
                Dim rSP As New ShareClass
                Dim rPrimary As String
                rPrimary = rSP.SharedValue

                ' The reader is declared outside the Try so that Finally can close it. If the
                ' constructor throws, File is still Nothing and Close is skipped.
                Dim File As System.IO.StreamReader
                Try
                    ' A path that starts with a single backslash is rooted at the current drive,
                    ' so the folder read depends on which drive is current, not on where the
                    ' program lives.
                    File = New System.IO.StreamReader("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                    ' ReadToEnd returns the whole remaining file, so the first pass takes
                    ' everything. The second pass gets "", which equals Nothing for a VB string
                    ' and ends the loop. A file holding "abc" yields "abc".
                    Do
                        'Reads each line of the file until the end of the file.
                        rLG = File.ReadToEnd
                        'Writes the text to the Form
                        LineString = LineString & rLG
                    Loop Until rLG = Nothing
                Catch ex As Exception
                    ' A read error shows its message and leaves the handler. Finally still closes
                    ' the reader. ViewBox, the menus and the trailing button updates stay as they
                    ' were, but LGForm and TextBox3 already hold the new name.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    'The form  is closed at this point
                    If Not File Is Nothing Then File.Close()
                End Try
                ' The last write time is queried separately, after the reader is closed, using the
                ' same path string.
                Dim dTime As Date = IO.File.GetLastWriteTime("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                ' Option Strict Off lets the Date be passed as the message text, and VB converts
                ' it with the current culture's format. The dialog is modal, so ViewBox is filled
                ' only after the user dismisses it.
                MessageBox.Show(dTime, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = LineString
                ' While a form is shown, these open and create commands are disabled. No handler
                ' here turns them back on.
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False

                btnLgClose.Visible = True
                ' Save is enabled only after ViewBox holds the loaded text, so muSave_Click writes
                ' that text to the profile path built from LGForm.
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True

                'If the string is found in the New Form box
            ElseIf LGTypedString <> String.Empty Then    'Comparing the String and the List Box 
                ' Reached only when FormListBox lacks the name. A match in NewFormBox loads the
                ' template copy, and no match in either list shows the not-found message.
                If NLbItem <> -1 Then

                    Dim LineString As String = ""
                    Dim LG As String
                    Dim File As System.IO.StreamReader
                    Try

                        ' The template path has no profile part, and this branch shows no
                        ' last-update dialog. Because Save is enabled below, the first save writes
                        ' this template text into the profile folder under the same name.
                        File = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGString)
                        Do
                            LG = File.ReadToEnd
                            LineString = LineString & LG
                        Loop Until LG = Nothing
                    Catch ex As Exception
                        ' As in the profile branch, the error message ends the handler and the
                        ' earlier ViewBox contents remain.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not File Is Nothing Then File.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LineString
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Nothing is loaded. The handler leaves before the trailing updates, though
                    ' TextBox3, LGForm and the print controls were already changed above.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' Runs after both branches, not after the not-found message.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If

        ' These run on every path except the not-found message, which leaves the handler, so
        ' Delete and Close are offered only when ViewBox was filled.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Prints ViewBox's text with the stored page settings once the user confirms the print dialog.
    ''' Errors from the dialog or from printing are shown in a message box.
    ''' </summary>
    Private Sub muPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muPrint.Click

        Dim MyDialogResult As DialogResult

        Try
            ' PrintPageSettings is applied on every print, so whatever that field holds at this
            ' moment is used.
            Me.PrintDocument1.DefaultPageSettings = PrintPageSettings

            ' StringToPrint is a snapshot of ViewBox taken before the dialog opens. Edits made
            ' while the dialog is open are not printed.
            StringToPrint = ViewBox.Text

            'Prints the data from the screen  
            Me.PrintDialog1.Document = PrintDocument1
            ' ShowDialog is modal. Any result other than OK, such as Cancel, skips printing
            ' without a message.
            MyDialogResult = PrintDialog1.ShowDialog()
            If MyDialogResult = DialogResult.OK Then
                ' Print raises PrintDocument1's print events, where the page content is drawn. An
                ' exception thrown out of Print is caught below.
                PrintDocument1.Print()
            End If
        Catch Exc As Exception
            MessageBox.Show(Exc.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes ViewBox.Text over the profile file named by LGForm and shows the SaveFile dialog once
    ''' the write succeeds.
    ''' </summary>
    Private Sub muSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muSave.Click

        ' SaveFile is created up front but shown only after a successful write and flush.
        Dim SavedString2 As New SaveFile
        Dim sFile As New ShareClass
        Dim BackSlash As String
        ' The path is built the same way the profile branch of the load handlers builds it:
        ' \LLOrganizer\, ProfileName, BackSlash, then LGString.
        BackSlash = sFile.BkSlsh
        Dim oSharedValue As New ShareClass
        Dim ProfileName As String
        ProfileName = oSharedValue.SharedValue
        ' LGForm holds whatever name the last menu handler stored, so the save goes to the form
        ' last chosen from the menu, even if that load failed.
        Dim oLR As New ShareClass
        Dim LGString As String
        LGString = oLR.LGForm

        ' The writer is created before the Try, so an error opening the path, such as a missing
        ' profile folder, is raised out of this handler, and neither the Catch nor the Finally
        ' runs for it. A StreamWriter opened with only a path replaces any existing content and
        ' writes UTF-8.
        Dim File As New System.IO.StreamWriter("\LLOrganizer\" & ProfileName & BackSlash & LGString)
        Try

            ' The text is written exactly as it appears.
            Dim WriteString As String = ViewBox.Text
            File.Write(WriteString)

            File.Flush()
            ' Reached only when the write succeeded, so a caught write error shows no
            ' confirmation.
            SavedString2.ShowDialog()
        Catch Exc As Exception
            ' A write or flush error is shown as its message. The file may then hold only part of
            ' the text, because opening it already emptied it.
            MessageBox.Show(Exc.Message)
        Finally
            ' Close runs on both the success path and the caught-error path.
            File.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as muSafetyDepBox_Click, for Banking-CreditCard.txt. It reads the profile copy
    ''' when FormListBox lists the name, otherwise the template copy when NewFormBox lists it,
    ''' otherwise it shows the not-found message.
    ''' </summary>
    Private Sub muCreditCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muCreditCard.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGString As String = ("Banking-CreditCard.txt")
        Dim oSF As New ShareClass
        ' A later save from muSave_Click writes to Banking-CreditCard.txt in the current profile
        ' folder.
        oSF.LGForm = LGString
        TextBox3.Clear()
        TextBox3.Text = LGString

        Dim LGTypedString As String
        LGTypedString = LGString

        If LGTypedString <> String.Empty Then

            'Comparing the text box entry to the List Box 
            Dim lbItem As Integer = Me.FormListBox.FindStringExact(LGTypedString)

            'Comparing the text box entry to the List Box 
            Dim NLbItem As Integer = Me.NewFormBox.FindStringExact(LGTypedString)

            'If the String is Found then Populate the Form  View Box 
            If lbItem <> -1 Then

                Dim LineString As String = ""
                Dim rLG As String
                Dim rBS As New ShareClass
                Dim rBackSlash As String
                rBackSlash = rBS.BkSlsh
                Dim rSP As New ShareClass
                Dim rPrimary As String
                rPrimary = rSP.SharedValue

                Dim File As System.IO.StreamReader
                Try
                    ' A failure here, such as a missing profile folder, leaves ViewBox, the menus
                    ' and the Save commands as they were.
                    File = New System.IO.StreamReader("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                    Do
                        'Reads each line of the file until the end of the file.
                        rLG = File.ReadToEnd
                        'Writes the text to the Form
                        LineString = LineString & rLG
                    Loop Until rLG = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    'The form  is closed at this point
                    If Not File Is Nothing Then File.Close()
                End Try
                Dim dTime As Date = IO.File.GetLastWriteTime("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                MessageBox.Show(dTime, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = LineString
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

                'If the string is found in the New Form box
            ElseIf LGTypedString <> String.Empty Then    'Comparing the String and the List Box 
                If NLbItem <> -1 Then

                    Dim LineString As String = ""
                    Dim LG As String
                    Dim File As System.IO.StreamReader
                    Try

                        ' Template copy. No last-update dialog is shown on this branch.
                        File = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGString)
                        Do
                            LG = File.ReadToEnd
                            LineString = LineString & LG
                        Loop Until LG = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not File Is Nothing Then File.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LineString
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Leaves before the trailing updates, with TextBox3 and LGForm already naming
                    ' Banking-CreditCard.txt.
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
    ''' Same flow as muSafetyDepBox_Click, for Medical-Hospital.txt.
    ''' </summary>
    Private Sub MuMedHosp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MuMedHosp.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGString As String = ("Medical-Hospital.txt")
        Dim oSF As New ShareClass
        ' Because LGForm now names Medical-Hospital.txt, saving after a failed load would write
        ' the current ViewBox text under this name.
        oSF.LGForm = LGString
        TextBox3.Clear()
        TextBox3.Text = LGString

        Dim LGTypedString As String
        LGTypedString = LGString

        If LGTypedString <> String.Empty Then

            'Comparing the text box entry to the List Box 
            Dim lbItem As Integer = Me.FormListBox.FindStringExact(LGTypedString)

            'Comparing the text box entry to the List Box 
            Dim NLbItem As Integer = Me.NewFormBox.FindStringExact(LGTypedString)

            'If the String is Found then Populate the Form  View Box 
            If lbItem <> -1 Then

                Dim LineString As String = ""
                Dim rLG As String
                Dim rBS As New ShareClass
                Dim rBackSlash As String
                rBackSlash = rBS.BkSlsh
                Dim rSP As New ShareClass
                Dim rPrimary As String
                rPrimary = rSP.SharedValue

                Dim File As System.IO.StreamReader
                Try
                    ' With SharedValue "Jones" the path read is \LLOrganizer\Jones, then BkSlsh,
                    ' then Medical-Hospital.txt.
                    File = New System.IO.StreamReader("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                    Do
                        'Reads each line of the file until the end of the file.
                        rLG = File.ReadToEnd
                        'Writes the text to the Form
                        LineString = LineString & rLG
                    Loop Until rLG = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    'The form  is closed at this point
                    If Not File Is Nothing Then File.Close()
                End Try
                ' Only the profile branch reports a last write time, because only a profile copy
                ' has been saved by muSave_Click.
                Dim dTime As Date = IO.File.GetLastWriteTime("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                MessageBox.Show(dTime, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = LineString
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

                'If the string is found in the New Form box
            ElseIf LGTypedString <> String.Empty Then    'Comparing the String and the List Box 
                If NLbItem <> -1 Then

                    Dim LineString As String = ""
                    Dim LG As String
                    Dim File As System.IO.StreamReader
                    Try

                        ' The template is read from the current drive's Program Files common
                        ' folder, with no profile part.
                        File = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGString)
                        Do
                            LG = File.ReadToEnd
                            LineString = LineString & LG
                        Loop Until LG = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not File Is Nothing Then File.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LineString
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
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
    ''' Same flow as muSafetyDepBox_Click, for Household-FireSafe.txt.
    ''' </summary>
    Private Sub muFireSafe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muFireSafe.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGString As String = ("Household-FireSafe.txt")
        Dim oSF As New ShareClass
        ' Stored so that muSave_Click targets Household-FireSafe.txt.
        oSF.LGForm = LGString
        TextBox3.Clear()
        TextBox3.Text = LGString

        Dim LGTypedString As String
        LGTypedString = LGString

        If LGTypedString <> String.Empty Then

            'Comparing the text box entry to the List Box 
            Dim lbItem As Integer = Me.FormListBox.FindStringExact(LGTypedString)

            'Comparing the text box entry to the List Box 
            Dim NLbItem As Integer = Me.NewFormBox.FindStringExact(LGTypedString)

            'If the String is Found then Populate the Form  View Box 
            If lbItem <> -1 Then

                Dim LineString As String = ""
                Dim rLG As String
                Dim rBS As New ShareClass
                Dim rBackSlash As String
                rBackSlash = rBS.BkSlsh
                Dim rSP As New ShareClass
                Dim rPrimary As String
                rPrimary = rSP.SharedValue

                Dim File As System.IO.StreamReader
                Try
                    ' The FindStringExact match ignores case, so a list item
                    ' "household-firesafe.txt" also selects this branch. The path still uses the
                    ' literal's own casing, which the Windows file system treats the same.
                    File = New System.IO.StreamReader("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                    Do
                        'Reads each line of the file until the end of the file.
                        rLG = File.ReadToEnd
                        'Writes the text to the Form
                        LineString = LineString & rLG
                    Loop Until rLG = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    'The form  is closed at this point
                    If Not File Is Nothing Then File.Close()
                End Try
                Dim dTime As Date = IO.File.GetLastWriteTime("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                MessageBox.Show(dTime, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = LineString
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

                'If the string is found in the New Form box
            ElseIf LGTypedString <> String.Empty Then    'Comparing the String and the List Box 
                If NLbItem <> -1 Then

                    Dim LineString As String = ""
                    Dim LG As String
                    Dim File As System.IO.StreamReader
                    Try

                        ' Reached only when NewFormBox lists the name and FormListBox does not.
                        File = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGString)
                        Do
                            LG = File.ReadToEnd
                            LineString = LineString & LG
                        Loop Until LG = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not File Is Nothing Then File.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LineString
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' No file matches in either list, so the handler leaves here without the
                    ' trailing updates.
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
    ''' Same flow as muSafetyDepBox_Click, for Employment-Employer.txt.
    ''' </summary>
    Private Sub muEmployer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muEmployer.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGString As String = ("Employment-Employer.txt")
        Dim oSF As New ShareClass
        ' A later save writes Employment-Employer.txt into the current profile folder.
        oSF.LGForm = LGString
        TextBox3.Clear()
        TextBox3.Text = LGString

        Dim LGTypedString As String
        LGTypedString = LGString

        If LGTypedString <> String.Empty Then

            'Comparing the text box entry to the List Box 
            Dim lbItem As Integer = Me.FormListBox.FindStringExact(LGTypedString)

            'Comparing the text box entry to the List Box 
            Dim NLbItem As Integer = Me.NewFormBox.FindStringExact(LGTypedString)

            'If the String is Found then Populate the Form  View Box 
            If lbItem <> -1 Then

                Dim LineString As String = ""
                Dim rLG As String
                Dim rBS As New ShareClass
                Dim rBackSlash As String
                rBackSlash = rBS.BkSlsh
                Dim rSP As New ShareClass
                Dim rPrimary As String
                rPrimary = rSP.SharedValue

                Dim File As System.IO.StreamReader
                Try
                    ' An empty file yields "" on the first ReadToEnd, so the loop ends at once and
                    ' ViewBox is shown empty but still enables Save.
                    File = New System.IO.StreamReader("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                    Do
                        'Reads each line of the file until the end of the file.
                        rLG = File.ReadToEnd
                        'Writes the text to the Form
                        LineString = LineString & rLG
                    Loop Until rLG = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    'The form  is closed at this point
                    If Not File Is Nothing Then File.Close()
                End Try
                Dim dTime As Date = IO.File.GetLastWriteTime("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                MessageBox.Show(dTime, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = LineString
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

                'If the string is found in the New Form box
            ElseIf LGTypedString <> String.Empty Then    'Comparing the String and the List Box 
                If NLbItem <> -1 Then

                    Dim LineString As String = ""
                    Dim LG As String
                    Dim File As System.IO.StreamReader
                    Try

                        ' If the template file is missing, the constructor throws, File stays
                        ' Nothing, and the message is shown before the handler leaves.
                        File = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGString)
                        Do
                            LG = File.ReadToEnd
                            LineString = LineString & LG
                        Loop Until LG = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not File Is Nothing Then File.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LineString
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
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
    ''' Same flow as muSafetyDepBox_Click, for Employment-Benefits.txt.
    ''' </summary>
    Private Sub muBenefits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muBenefits.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGString As String = ("Employment-Benefits.txt")
        Dim oSF As New ShareClass
        ' Stored so that muSave_Click targets Employment-Benefits.txt.
        oSF.LGForm = LGString
        TextBox3.Clear()
        TextBox3.Text = LGString

        Dim LGTypedString As String
        LGTypedString = LGString

        If LGTypedString <> String.Empty Then

            'Comparing the text box entry to the List Box 
            Dim lbItem As Integer = Me.FormListBox.FindStringExact(LGTypedString)

            'Comparing the text box entry to the List Box 
            Dim NLbItem As Integer = Me.NewFormBox.FindStringExact(LGTypedString)

            'If the String is Found then Populate the Form  View Box 
            If lbItem <> -1 Then

                Dim LineString As String = ""
                Dim rLG As String
                Dim rBS As New ShareClass
                Dim rBackSlash As String
                rBackSlash = rBS.BkSlsh
                Dim rSP As New ShareClass
                Dim rPrimary As String
                rPrimary = rSP.SharedValue

                Dim File As System.IO.StreamReader
                Try
                    ' On this branch ViewBox ends up holding the profile copy's whole text, which
                    ' Save later writes back unchanged unless it is edited.
                    File = New System.IO.StreamReader("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                    Do
                        'Reads each line of the file until the end of the file.
                        rLG = File.ReadToEnd
                        'Writes the text to the Form
                        LineString = LineString & rLG
                    Loop Until rLG = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    'The form  is closed at this point
                    If Not File Is Nothing Then File.Close()
                End Try
                Dim dTime As Date = IO.File.GetLastWriteTime("\LLOrganizer\" & rPrimary & rBackSlash & LGString)
                MessageBox.Show(dTime, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = LineString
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

                'If the string is found in the New Form box
            ElseIf LGTypedString <> String.Empty Then    'Comparing the String and the List Box 
                If NLbItem <> -1 Then

                    Dim LineString As String = ""
                    Dim LG As String
                    Dim File As System.IO.StreamReader
                    Try

                        ' The template copy fills ViewBox. The first save then creates or replaces
                        ' the profile copy under the same name.
                        File = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGString)
                        Do
                            LG = File.ReadToEnd
                            LineString = LineString & LG
                        Loop Until LG = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not File Is Nothing Then File.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LineString
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Neither list has the name, so nothing is read and the buttons below are not
                    ' updated.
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

#End Region


End Class
