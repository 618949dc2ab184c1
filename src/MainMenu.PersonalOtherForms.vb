' Opens one of six fixed record files when the user picks its menu item, and shows its text in
' ViewBox. Each handler first records the file name in ShareClass.LGForm and shows it in TextBox3.
' It then looks the name up in FormListBox, which leads to the profile's saved copy under
' \LLOrganizer and the folder named by ShareClass.SharedValue, and otherwise in NewFormBox, which
' leads to the blank template folder. Once text is shown, the handler turns off the menus and
' buttons for opening or creating forms and turns on Save, Delete, Print and the close button.
Option Strict Off
Option Explicit On 

Imports System.IO


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the Personal-Obit menu item. The five handlers below follow the same steps with only
    ''' the file name changed, so a change to the flow here has to be made in each of them.
    ''' </summary>
    Private Sub muPersOb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muPersOb.Click

        ' Print is turned on before the lookup, so it stays on even when the handler ends with the
        ' not-found message or a read error.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' This name must match a FormListBox or NewFormBox item, and it is also the file name on
        ' disk in both the profile folder and the template folder.
        Dim LGFile As String = "Personal-Obit.txt"
        Dim FileName As String
        ' LGForm is set before any lookup, so it holds this name even when the file turns out to
        ' be missing.
        ShareClass.LGForm = LGFile

        TextBox3.Clear()
        ' TextBox3 shows the selected name whether or not the file opens.
        TextBox3.Text = LGFile

        FileName = LGFile
        ' LGFile is a non-empty literal, so this test and the matching one in the Else branch
        ' always pass.
        If FileName <> String.Empty Then
            Dim index As Integer
            ' FindStringExact matches whole items, ignoring case, and returns -1 when nothing
            ' matches. For example, if FormListBox holds Will.txt and Personal-Obit.txt in that
            ' order, index is 1.
            index = FormListBox.FindStringExact(FileName)
            Dim Newindex As Integer
            ' Both lookups run up front, but NewFormBox is only used when FormListBox has no
            ' match, so a saved profile copy wins over a template of the same name.
            Newindex = NewFormBox.FindStringExact(FileName)
            ' Found among the saved files: read the profile's own copy and report when it last
            ' changed.
            If index <> -1 Then
                Dim SrM As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                ' SharedValue is read at click time, so the folder follows whichever profile is
                ' current when the menu item is picked.
                Dim StrDat As String = ShareClass.SharedValue
                Dim objReader As System.IO.StreamReader
                Dim sLine As String
                Try
                    ' The leading backslash roots the path at the current drive. If SharedValue is
                    ' Profile1 and BkSlsh holds a backslash, this opens
                    ' \LLOrganizer\Profile1\Personal-Obit.txt.
                    objReader = New System.IO.StreamReader("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                    ' ReadToEnd returns the whole file on the first pass and an empty string on
                    ' the next. In Visual Basic an empty string equals Nothing, so the loop stops
                    ' after the second pass. A 40-character file thus yields the same 40
                    ' characters.
                    Do
                        sLine = objReader.ReadToEnd()
                        SrM = SrM & sLine
                    Loop Until sLine = Nothing
                Catch ex As Exception
                    ' A missing or locked file or a bad path lands here. The message is shown and
                    ' the handler ends, so ViewBox and the other buttons keep their earlier state.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    ' Finally runs even after the Exit Sub in the Catch, so the file is released
                    ' on every path through the Try.
                    If Not objReader Is Nothing Then objReader.Close()
                End Try
                ' Taken from the same path after the reader has closed, so it reflects the file's
                ' last save.
                Dim LstWrtTyp As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                ' Option Strict Off lets the Date be passed as the message text. It is converted
                ' to a string in the current culture's date and time format.
                MessageBox.Show(LstWrtTyp, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'view screen
                ViewBox.Clear()
                ' Any earlier text was cleared just above, so nothing from a previously shown file
                ' remains in ViewBox.
                ViewBox.Visible = True
                ViewBox.Text = SrM
                ' Tools, New and Open Extension go off together with the Open and Exst buttons.
                ' Nothing in this handler turns them back on.
                muTools.Enabled = False
                muNew.Enabled = False     'do not allow new forms
                muOpenExtn.Enabled = False   'do not allow infinite extensions
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True   'show panel to close life guard file
                ' Save is turned on here and in the template branch alike.
                btnTbSv.Enabled = True
                muSave.Enabled = True
                ' Export and Import go off and Delete on here. The same settings are made again
                ' after the If block.
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            Else
                If FileName <> String.Empty Then
                    ' Not among the saved files but listed as a blank form, so the template is
                    ' shown instead.
                    If Newindex <> -1 Then
                        'view the template
                        Dim SrM As String = ""
                        Dim objReader2 As System.IO.StreamReader
                        Dim sLine2 As String
                        Try
                            ' Templates come from a fixed folder on the current drive. No profile
                            ' value goes into this path, and no last-update time is shown for a
                            ' template.
                            objReader2 = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFile)
                            Do
                                sLine2 = objReader2.ReadToEnd()
                                ' Same two-pass read as above.
                                SrM = SrM & sLine2
                            Loop Until sLine2 = Nothing
                        Catch ex As Exception
                            ' An unreadable template ends the handler here and leaves ViewBox as
                            ' it was.
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            ' Closes the template reader after a successful read and after the
                            ' Catch alike.
                            If Not objReader2 Is Nothing Then objReader2.Close()
                        End Try
                        'view screen
                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ' The template text is shown as read. Export, Import and Delete for this
                        ' branch are set after the If block.
                        ViewBox.Text = SrM
                        muTools.Enabled = False
                        muNew.Enabled = False     'do not allow new forms
                        muOpenExtn.Enabled = False   'do not allow infinite extensions
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True    'show panel to close life guard file
                        btnTbSv.Enabled = True
                        muSave.Enabled = True
                    Else
                        ' No file is opened here, and the handler ends, so Delete and the close
                        ' button stay as they were.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' Reached from both branches that showed text. The template branch relies on these
            ' lines for Export, Import and Delete.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If

        ' These run once a file has opened, so Export and Import end off, Delete on and the
        ' close button visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Opens Investments-Valuables.txt by the same steps as the Personal-Obit handler: the saved
    ''' profile copy first, then the template, and otherwise a not-found message.
    ''' </summary>
    Private Sub muInvstVal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInvstVal.Click

        ' Print is enabled before the file is found and stays on if the handler exits early.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' Must match a list item exactly, ignoring case, and it is the on-disk name in both
        ' folders.
        Dim LGFile As String = "Investments-Valuables.txt"
        Dim FileName As String
        ' LGForm is updated even when the lookup fails below.
        ShareClass.LGForm = LGFile

        TextBox3.Clear()
        TextBox3.Text = LGFile

        FileName = LGFile
        If FileName <> String.Empty Then
            Dim index As Integer
            ' If the profile has no saved copy of this file, index is -1 and the template branch
            ' is tried.
            index = FormListBox.FindStringExact(FileName)
            Dim Newindex As Integer
            Newindex = NewFormBox.FindStringExact(FileName)
            ' A saved copy exists, so it is read from the profile folder.
            If index <> -1 Then
                Dim SrM As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim StrDat As String = ShareClass.SharedValue
                Dim objReader As System.IO.StreamReader
                Dim sLine As String
                Try
                    ' The path is built from the profile folder in SharedValue plus BkSlsh plus
                    ' the file name, rooted at the current drive.
                    objReader = New System.IO.StreamReader("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                    ' Two passes: the whole file, then an empty string that equals Nothing; the
                    ' text is the file as saved.
                    Do
                        sLine = objReader.ReadToEnd()
                        SrM = SrM & sLine
                    Loop Until sLine = Nothing
                Catch ex As Exception
                    ' A read failure shows the exception text and ends the handler before ViewBox
                    ' changes.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    ' Also runs when the Catch exits, so the reader is closed in every case.
                    If Not objReader Is Nothing Then objReader.Close()
                End Try
                Dim LstWrtTyp As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                ' The last write time is shown as text through the implicit conversion allowed by
                ' Option Strict Off.
                MessageBox.Show(LstWrtTyp, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'view screen
                ViewBox.Clear()
                ViewBox.Visible = True
                ' ViewBox receives the whole file in one assignment.
                ViewBox.Text = SrM
                muTools.Enabled = False
                muNew.Enabled = False     'do not allow new forms
                muOpenExtn.Enabled = False   'do not allow infinite extensions
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True   'show panel to close life guard file
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            Else
                ' Reached only when no saved copy is listed. Because LGFile is a literal, this
                ' test passes.
                If FileName <> String.Empty Then
                    If Newindex <> -1 Then
                        'view the template
                        Dim SrM As String = ""
                        Dim objReader2 As System.IO.StreamReader
                        Dim sLine2 As String
                        Try
                            ' The template is read from the fixed template folder, not from the
                            ' profile folder.
                            objReader2 = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFile)
                            Do
                                sLine2 = objReader2.ReadToEnd()
                                SrM = SrM & sLine2
                            Loop Until sLine2 = Nothing
                        Catch ex As Exception
                            ' If the template cannot be read, the handler ends with the exception
                            ' text.
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            If Not objReader2 Is Nothing Then objReader2.Close()
                        End Try
                        'view screen
                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = SrM
                        muTools.Enabled = False
                        muNew.Enabled = False     'do not allow new forms
                        muOpenExtn.Enabled = False   'do not allow infinite extensions
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True    'show panel to close life guard file
                        btnTbSv.Enabled = True
                        muSave.Enabled = True
                    Else
                        ' Neither list holds the name: the user is told and nothing is opened,
                        ' though LGForm, TextBox3 and Print were already set.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' Sets Export, Import and Delete for whichever branch showed text.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If

        ' Runs once a file has opened, so Delete is on and the close button visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    ''' <summary>
    ''' Opens Liabilities-Mortgage.txt from the saved profile copy if FormListBox lists it, and
    ''' otherwise from the template if NewFormBox does.
    ''' </summary>
    Private Sub muLiabMort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muLiabMort.Click
        btnTbPnt.Enabled = True
        ' Print and its menu item go on at once, before it is known whether the file exists.
        muPrint.Enabled = True

        Dim LGFile As String = "Liabilities-Mortgage.txt"
        Dim FileName As String
        ' LGForm records this name before anything else can fail.
        ShareClass.LGForm = LGFile

        TextBox3.Clear()
        TextBox3.Text = LGFile

        FileName = LGFile
        If FileName <> String.Empty Then
            Dim index As Integer
            ' The match is on the whole item text, so a list entry with extra characters would
            ' give -1.
            index = FormListBox.FindStringExact(FileName)
            Dim Newindex As Integer
            Newindex = NewFormBox.FindStringExact(FileName)
            ' The saved copy wins over a template with the same name.
            If index <> -1 Then
                Dim SrM As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim StrDat As String = ShareClass.SharedValue
                Dim objReader As System.IO.StreamReader
                Dim sLine As String
                Try
                    ' Same folder layout as the other handlers: \LLOrganizer, then the profile
                    ' folder, then BkSlsh, then the file name.
                    objReader = New System.IO.StreamReader("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                    ' Two passes: the whole file, then an empty string that equals Nothing; the
                    ' text is the file as saved.
                    Do
                        sLine = objReader.ReadToEnd()
                        SrM = SrM & sLine
                    Loop Until sLine = Nothing
                Catch ex As Exception
                    ' The exception text is shown as is, and the handler stops before the
                    ' last-update box.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not objReader Is Nothing Then objReader.Close()
                End Try
                ' Only reached after a successful read, so the file exists when its write time is
                ' taken.
                Dim LstWrtTyp As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                MessageBox.Show(LstWrtTyp, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'view screen
                ViewBox.Clear()
                ViewBox.Visible = True
                ' The shown text is the file as saved, since ReadToEnd keeps line breaks.
                ViewBox.Text = SrM
                muTools.Enabled = False
                muNew.Enabled = False     'do not allow new forms
                muOpenExtn.Enabled = False   'do not allow infinite extensions
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True   'show panel to close life guard file
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            Else
                If FileName <> String.Empty Then
                    ' A listed template is used only when there is no saved copy.
                    If Newindex <> -1 Then
                        'view the template
                        Dim SrM As String = ""
                        Dim objReader2 As System.IO.StreamReader
                        Dim sLine2 As String
                        Try
                            ' The template folder path is fixed and uses no profile value.
                            objReader2 = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFile)
                            Do
                                sLine2 = objReader2.ReadToEnd()
                                SrM = SrM & sLine2
                            Loop Until sLine2 = Nothing
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            If Not objReader2 Is Nothing Then objReader2.Close()
                        End Try
                        'view screen
                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = SrM
                        muTools.Enabled = False
                        muNew.Enabled = False     'do not allow new forms
                        muOpenExtn.Enabled = False   'do not allow infinite extensions
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True    'show panel to close life guard file
                        btnTbSv.Enabled = True
                        muSave.Enabled = True
                    Else
                        ' Shown when neither list holds the name. The early exit skips every later
                        ' button change.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' Both branches that showed text share these settings.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If

        ' Runs once a file has opened, so Delete is on and the close button visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    ''' <summary>
    ''' Opens Other-MiscA.txt, using the saved profile copy before the template, by the same steps
    ''' as the other handlers.
    ''' </summary>
    Private Sub muOtherMscA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muOtherMscA.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' The name is both the list item to look for and the file name on disk.
        Dim LGFile As String = "Other-MiscA.txt"
        Dim FileName As String
        ShareClass.LGForm = LGFile

        TextBox3.Clear()
        TextBox3.Text = LGFile

        FileName = LGFile
        If FileName <> String.Empty Then
            Dim index As Integer
            ' FindStringExact ignores case, so a list item spelled other-misca.txt also matches.
            index = FormListBox.FindStringExact(FileName)
            Dim Newindex As Integer
            Newindex = NewFormBox.FindStringExact(FileName)
            If index <> -1 Then
                Dim SrM As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim StrDat As String = ShareClass.SharedValue
                Dim objReader As System.IO.StreamReader
                Dim sLine As String
                Try
                    ' Read from the current profile's folder under \LLOrganizer on the current
                    ' drive.
                    objReader = New System.IO.StreamReader("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                    ' Two passes: the whole file, then an empty string that equals Nothing; the
                    ' text is the file as saved.
                    Do
                        sLine = objReader.ReadToEnd()
                        SrM = SrM & sLine
                    Loop Until sLine = Nothing
                Catch ex As Exception
                    ' An open or read failure ends the handler with the exception text.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not objReader Is Nothing Then objReader.Close()
                End Try
                Dim LstWrtTyp As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                ' The time is shown after the reader has closed and before ViewBox is filled.
                MessageBox.Show(LstWrtTyp, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'view screen
                ViewBox.Clear()
                ViewBox.Visible = True
                ' ViewBox shows the saved text in full.
                ViewBox.Text = SrM
                muTools.Enabled = False
                muNew.Enabled = False     'do not allow new forms
                muOpenExtn.Enabled = False   'do not allow infinite extensions
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True   'show panel to close life guard file
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            Else
                If FileName <> String.Empty Then
                    ' Falls back to the blank template when the profile has no saved copy.
                    If Newindex <> -1 Then
                        'view the template
                        Dim SrM As String = ""
                        Dim objReader2 As System.IO.StreamReader
                        Dim sLine2 As String
                        Try
                            ' The template is read from the common template folder.
                            objReader2 = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFile)
                            Do
                                sLine2 = objReader2.ReadToEnd()
                                SrM = SrM & sLine2
                            Loop Until sLine2 = Nothing
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            If Not objReader2 Is Nothing Then objReader2.Close()
                        End Try
                        'view screen
                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = SrM
                        muTools.Enabled = False
                        muNew.Enabled = False     'do not allow new forms
                        muOpenExtn.Enabled = False   'do not allow infinite extensions
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True    'show panel to close life guard file
                        btnTbSv.Enabled = True
                        muSave.Enabled = True
                    Else
                        ' Neither a saved copy nor a template is listed, so nothing is opened.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' Export and Import stay off and Delete on after either successful branch.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If

        ' Runs once a file has opened, so Delete is on and the close button visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True

    End Sub

    ''' <summary>
    ''' Opens Other-MiscB.txt the same way: saved copy first, then the template, else a message.
    ''' </summary>
    Private Sub muOtherMscB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muOtherMscB.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' Must match the list item and the file name in both folders.
        Dim LGFile As String = "Other-MiscB.txt"
        Dim FileName As String
        ShareClass.LGForm = LGFile

        TextBox3.Clear()
        TextBox3.Text = LGFile

        FileName = LGFile
        If FileName <> String.Empty Then
            Dim index As Integer
            ' If FormListBox holds Other-MiscB.txt in third place, index is 2 and the saved copy
            ' is read.
            index = FormListBox.FindStringExact(FileName)
            Dim Newindex As Integer
            Newindex = NewFormBox.FindStringExact(FileName)
            If index <> -1 Then
                Dim SrM As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim StrDat As String = ShareClass.SharedValue
                Dim objReader As System.IO.StreamReader
                Dim sLine As String
                Try
                    ' The path uses SharedValue and BkSlsh read at click time.
                    objReader = New System.IO.StreamReader("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                    ' Two passes: the whole file, then an empty string that equals Nothing; the
                    ' text is the file as saved.
                    Do
                        sLine = objReader.ReadToEnd()
                        SrM = SrM & sLine
                    Loop Until sLine = Nothing
                Catch ex As Exception
                    ' On failure the handler stops here and ViewBox keeps its earlier text.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not objReader Is Nothing Then objReader.Close()
                End Try
                Dim LstWrtTyp As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                ' The Date is converted to text by Option Strict Off before it is shown.
                MessageBox.Show(LstWrtTyp, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'view screen
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SrM
                muTools.Enabled = False
                muNew.Enabled = False     'do not allow new forms
                muOpenExtn.Enabled = False   'do not allow infinite extensions
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True   'show panel to close life guard file
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            Else
                If FileName <> String.Empty Then
                    ' Only when no saved copy exists is the template looked for.
                    If Newindex <> -1 Then
                        'view the template
                        Dim SrM As String = ""
                        Dim objReader2 As System.IO.StreamReader
                        Dim sLine2 As String
                        Try
                            ' Reads the blank form from the fixed template folder.
                            objReader2 = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFile)
                            Do
                                sLine2 = objReader2.ReadToEnd()
                                SrM = SrM & sLine2
                            Loop Until sLine2 = Nothing
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            If Not objReader2 Is Nothing Then objReader2.Close()
                        End Try
                        'view screen
                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = SrM
                        muTools.Enabled = False
                        muNew.Enabled = False     'do not allow new forms
                        muOpenExtn.Enabled = False   'do not allow infinite extensions
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True    'show panel to close life guard file
                        btnTbSv.Enabled = True
                        muSave.Enabled = True
                    Else
                        ' The not-found message ends the handler without touching ViewBox.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If

        ' Runs once a file has opened, so Delete is on and the close button visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Opens Other-MiscC.txt with the same lookup order and the same button changes as the other
    ''' five handlers.
    ''' </summary>
    Private Sub muOtherMscC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muOtherMscC.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        ' The file name doubles as the list item text searched for below.
        Dim LGFile As String = "Other-MiscC.txt"
        Dim FileName As String
        ShareClass.LGForm = LGFile

        TextBox3.Clear()
        TextBox3.Text = LGFile

        FileName = LGFile
        If FileName <> String.Empty Then
            Dim index As Integer
            ' A result of -1 means the profile has no saved copy listed.
            index = FormListBox.FindStringExact(FileName)
            Dim Newindex As Integer
            Newindex = NewFormBox.FindStringExact(FileName)
            If index <> -1 Then
                Dim SrM As String = ""
                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim StrDat As String = ShareClass.SharedValue
                Dim objReader As System.IO.StreamReader
                Dim sLine As String
                Try
                    ' Opens the saved copy in the profile folder on the current drive.
                    objReader = New System.IO.StreamReader("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                    ' Two passes: the whole file, then an empty string that equals Nothing; the
                    ' text is the file as saved.
                    Do
                        sLine = objReader.ReadToEnd()
                        SrM = SrM & sLine
                    Loop Until sLine = Nothing
                Catch ex As Exception
                    ' A read error is shown and the handler exits before any view change.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not objReader Is Nothing Then objReader.Close()
                End Try
                Dim LstWrtTyp As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & StrDat & BkSlsh & LGFile)
                ' Shows the last save time of the saved copy. Templates get no such message.
                MessageBox.Show(LstWrtTyp, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'view screen
                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SrM
                muTools.Enabled = False
                muNew.Enabled = False     'do not allow new forms
                muOpenExtn.Enabled = False   'do not allow infinite extensions
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True   'show panel to close life guard file
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            Else
                If FileName <> String.Empty Then
                    ' Falls back to the template only when NewFormBox lists the name.
                    If Newindex <> -1 Then
                        'view the template
                        Dim SrM As String = ""
                        Dim objReader2 As System.IO.StreamReader
                        Dim sLine2 As String
                        Try
                            ' The template path does not depend on the current profile.
                            objReader2 = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFile)
                            Do
                                sLine2 = objReader2.ReadToEnd()
                                SrM = SrM & sLine2
                            Loop Until sLine2 = Nothing
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            If Not objReader2 Is Nothing Then objReader2.Close()
                        End Try
                        'view screen
                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = SrM
                        muTools.Enabled = False
                        muNew.Enabled = False     'do not allow new forms
                        muOpenExtn.Enabled = False   'do not allow infinite extensions
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True    'show panel to close life guard file
                        btnTbSv.Enabled = True
                        muSave.Enabled = True
                    Else
                        ' Neither list has the name, so the user is told and the handler stops.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' Leaves Export and Import off and Delete on once text is shown.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If

        ' Runs once a file has opened, so Delete is on and the close button visible.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
End Class
