#Region " Imports "

Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

#End Region

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the viewed record, rebuilds the record lists from C:\LLOrganizer\Riptide and deletes
    ''' the temporary profile folders under C:\LgProfiles\.
    ''' </summary>
    Private Sub btnRenClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenClose.Click

        '.CLOSE A RENDERED FILE
        ViewBox.Clear()
        ViewBox.Visible = False
        Dim mystring As String
        Dim bkslash As String = ShareClass.BkSlsh
        Dim strFile As String
        Dim vpath As String
        Dim subdir As DirectoryInfo
        Dim myprofile As String
        Dim sdir As String
        sdir = ShareClass.SharedValue
        vpath = "\LgProfiles\"

        btnTbRend.Enabled = True
        btnRenClose.Visible = False
        muTools.Enabled = True
        muNew.Enabled = True
        muOpenExtn.Enabled = True
        btnTbOpen.Enabled = True
        btnTbExst.Enabled = True

        Dim organizerDir As DirectoryInfo
        organizerDir = New DirectoryInfo("\LLOrganizer\")
        'Does the dir exist?
        If organizerDir.Exists = False Then
            'No -- Create
            organizerDir.Create()
        End If
        ' CreateSubdirectory returns the existing folder when Riptide is already there, so
        ' repeated closes do not fail at this step.
        subdir = organizerDir.CreateSubdirectory("Riptide")

        '.SETUP FORMS IN LIST BOX
        'Clear the text box and begin to repopulate text box with .TXT files

        TextBox2.Clear()

        ' Both lists are rebuilt from disk on every close. The menu handlers choose between record
        ' and template by these lists alone, without checking the files themselves.
        FormListBox.Items.Clear()

        NewFormBox.Items.Clear()

        'Set the path equal to the directory
        Dim pathname As String
        pathname = "\LLOrganizer\"

        'Return the text values of textbox2 and assign to a variable
        TextBox2.Text = pathname
        Dim lastString As String = "Riptide"
        TextBox2.AppendText(lastString)

        'Put the variable into a string.
        mystring = TextBox2.Text
        'Sets the path to look in 
        ChDir(mystring)
        'Sets the dir to only look for TXT files
        strFile = Dir("*.txt")
        'Loops through the files and puts them into the listbox
        Do While strFile <> ""
            ' Dir returns bare file names without paths, so these entries must match the fixed
            ' names the menu handlers search for. Dir("*.txt") starts the scan, each Dir() returns
            ' the next match, and "" ends the loop.
            FormListBox.Items.Add(strFile)
            strFile = Dir()
        Loop

        ' Header
        Dim LLHead As String
        LLHead = "Header.txt"
        Try
            Dim SW1 As StreamWriter

            SW1 = File.CreateText(lastString)

            ''Check box of files in directory to see if file exists
            If File.Exists(LLHead) = False Then
                ' File.Exists gets a bare name, so it checks Riptide only because of the ChDir
                ' above. Header.txt goes into NewFormBox only when it is missing there, which is
                ' what lets the header menu fall back to its template.
                NewFormBox.Items.Add(LLHead)
            End If
            SW1.Close()

        Catch ex As Exception
            MessageBox.Show("The Close Process Failed", "LifeLine Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Delete a Lifeline Profile directory.
        myprofile = vpath & sdir & bkslash
        Try
            ' Each delete sits in its own Try, so a locked or missing folder only shows the
            ' message, and the next delete and the button reset still run. Deletion is recursive
            ' and removes everything below the folder.
            If Directory.Exists(myprofile) Then
                Directory.Delete(myprofile, True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            ' This removes the whole C:\LgProfiles\ tree, including any profile folders besides
            ' the current one.
            If Directory.Exists(vpath) Then
                Directory.Delete(vpath, True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Print and rendered save stay off until a record handler turns printing back on.
        btnTbExp.Enabled = True
        btnTbImp.Enabled = True
        btnTbPnt.Enabled = False
        muPrint.Enabled = False
        btnTbRenSave.Enabled = False

    End Sub
    Private Sub btnTbRenSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbRenSave.Click
        ' Cancelling the dialog returns before any file is opened.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        Dim path As String = SaveFileDialog1.FileName

        ' This constructor overwrites an existing file rather than appending, and writes UTF-8.
        Dim sw As New StreamWriter(path)

        'Writes the text of the ViewBox to the chosen file
        sw.Write(ViewBox.Text)
        'Closes the file and releases the resource.
        sw.Close()

    End Sub

    ''' <summary>
    ''' Opens Header.txt: the stored record first, then the template, otherwise a not-found message.
    ''' </summary>
    Private Sub muHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muHeader.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        ''Set a filname to open
        Dim LLHead As String
        LLHead = "Header.txt"

        'Clear the title bar box
        Dim Formname As String
        ' LGForm is set before the lookup, so it names this form even when neither list has it and
        ' only the not-found message appears.
        ShareClass.LGForm = LLHead
        TextBox3.Clear()
        TextBox3.Text = LLHead
        Formname = LLHead


        'Function parameters
        Dim FoundInArray1 As Integer
        'Check box a to make sure it is not empty
        Dim FoundInArray2 As Integer

        If Formname <> String.Empty Then
            'Check the lists to see if they have the file already.
            FoundInArray1 = FormListBox.FindStringExact(Formname)
            FoundInArray2 = NewFormBox.FindStringExact(Formname)
            'set result values

            If FoundInArray1 <> -1 Then
                Dim strLine As String = ""
                Dim str As String
                Dim backslash As String = ShareClass.BkSlsh
                Dim sd1 As String = ShareClass.SharedValue
                Dim sr1 As StreamReader
                Try
                    ' The stored record path is C:\LLOrganizer\ followed by SharedValue, BkSlsh
                    ' and the file name.
                    sr1 = New StreamReader("\LLOrganizer\" & sd1 & backslash & LLHead)
                    Do
                        ' The first ReadToEnd returns the whole file and the second returns "",
                        ' which VB treats as equal to Nothing, so the loop runs twice. A file
                        ' holding "abc" shows as "abc".
                        str = sr1.ReadToEnd()
                        'Add text to the line box
                        strLine &= str
                    Loop Until str = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sr1 Is Nothing Then sr1.Close()
                End Try

                'Grab the file and display dates
                Dim MyDate As Date
                ' The last write time is shown in local time and turned into text with the current
                ' culture.
                MyDate = File.GetLastWriteTime("\LLOrganizer\" & sd1 & backslash & LLHead)
                MessageBox.Show(MyDate, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strLine
                ' Open, New, Tools and the open buttons stay disabled while a record is viewed, so
                ' another record cannot be loaded over it. The rendered-file close re-enables
                ' them.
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

            ElseIf Formname <> String.Empty Then
                Dim strLine As String
                If FoundInArray2 <> -1 Then
                    strLine = ""
                    Dim str As String
                    Dim sr2 As StreamReader
                    Try
                        ' Only names listed in NewFormBox open from the shared template folder. No
                        ' last-update date is shown for a template.
                        sr2 = New StreamReader("\Program Files\Common Files\LG Templates\" & LLHead)
                        Do
                            ' Template text is read with the same two passes.
                            str = sr2.ReadToEnd()
                            'Add text to the list box
                            strLine = strLine & str
                        Loop Until str = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sr2 Is Nothing Then sr2.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strLine

                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True

                Else
                    'Display the message.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End If
            End If
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' These lines run on every path except the not-found message, so export and import
        ' stay off and close stays visible whichever form opened.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    Private Sub muTOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muTOC.Click
        ' All three help menus open the file named by HelpProvider1.HelpNamespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub muIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muIndex.Click
        Help.ShowHelpIndex(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub muSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muSearch.Click
        ' HelpNavigator.Find opens the help search page with no preset keyword.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Find, "")
    End Sub

    Private Sub muAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muAbout.Click
        Dim Infosheet As New About()
        ' ShowDialog is modal, so the main menu does not respond until About closes.
        Infosheet.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the web site of the program's maker, Elnolix Com, in the user's browser.
    ''' </summary>
    Private Sub muLLOWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muLLOWeb.Click
        Dim site As String = "http://www.elnolix.com"
        Try
            Process.Start(site)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono hands no web address on to a browser; xdg-open does, where the system has one.
            Process.Start("xdg-open", site)
        End Try
    End Sub

    ''' <summary>
    ''' Opens Medical-Medication.txt the same way as the header: stored record first, template
    ''' second, otherwise a not-found message.
    ''' </summary>
    Private Sub muMedication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muMedication.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        ''Set a filname to open
        Dim Medication As String
        Medication = "Medical-Medication.txt"

        'Clear the title bar box
        Dim Formname As String
        ShareClass.LGForm = Medication
        TextBox3.Clear()
        TextBox3.Text = Medication
        Formname = Medication


        'Function parameters
        Dim FoundInArray1 As Integer
        'Check box a to make sure it is not empty
        Dim FoundInArray2 As Integer

        If Formname <> String.Empty Then
            'Check the lists to see if they have the file already.
            FoundInArray1 = FormListBox.FindStringExact(Formname)
            FoundInArray2 = NewFormBox.FindStringExact(Formname)
            'set result values

            If FoundInArray1 <> -1 Then
                Dim strLine As String = ""
                Dim str As String
                Dim backslash As String = ShareClass.BkSlsh
                Dim sd1 As String = ShareClass.SharedValue
                Dim sr1 As StreamReader
                Try
                    sr1 = New StreamReader("\LLOrganizer\" & sd1 & backslash & Medication)
                    Do
                        ' This is the same two-pass read as the header, so the viewed text is the
                        ' file contents.
                        str = sr1.ReadToEnd()
                        'Add text to the line box
                        strLine &= str
                    Loop Until str = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sr1 Is Nothing Then sr1.Close()
                End Try

                'Grab the file and display dates
                Dim MyDate As Date
                ' The date is read from the same path that was just opened, so it matches the text
                ' shown.
                MyDate = File.GetLastWriteTime("\LLOrganizer\" & sd1 & backslash & Medication)
                MessageBox.Show(MyDate, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strLine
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

            ElseIf Formname <> String.Empty Then
                Dim strLine As String
                If FoundInArray2 <> -1 Then
                    strLine = ""
                    Dim str As String
                    Dim sr2 As StreamReader
                    Try
                        ' The template is read from the shared Common Files folder rather than the
                        ' user's record folder.
                        sr2 = New StreamReader("\Program Files\Common Files\LG Templates\" & Medication)
                        Do
                            str = sr2.ReadToEnd()
                            'Add text to the line box
                            strLine = strLine & str
                        Loop Until str = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sr2 Is Nothing Then sr2.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strLine
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True

                Else
                    'Display the message.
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
    ''' Opens Medical-Physicians.txt with the same record, then template, then message order as the
    ''' header.
    ''' </summary>
    Private Sub muPhysicians_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muPhysicians.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        ''Set a filname to open
        Dim Physicians As String
        Physicians = "Medical-Physicians.txt"

        'Clear the title bar box
        Dim Formname As String
        ShareClass.LGForm = Physicians
        TextBox3.Clear()
        TextBox3.Text = Physicians
        Formname = Physicians


        'Function parameters
        Dim FoundInArray1 As Integer
        'Check box a to make sure it is not empty
        Dim FoundInArray2 As Integer

        If Formname <> String.Empty Then
            'Check the lists to see if they have the file already.
            FoundInArray1 = FormListBox.FindStringExact(Formname)
            FoundInArray2 = NewFormBox.FindStringExact(Formname)
            'set result values

            If FoundInArray1 <> -1 Then
                Dim strLine As String = ""
                Dim str As String
                Dim backslash As String = ShareClass.BkSlsh
                Dim sd1 As String = ShareClass.SharedValue
                Dim sr1 As StreamReader
                Try
                    sr1 = New StreamReader("\LLOrganizer\" & sd1 & backslash & Physicians)
                    Do
                        ' This is the same two-pass read, so the text is the file contents.
                        str = sr1.ReadToEnd()
                        'Add text to the line box
                        strLine &= str
                    Loop Until str = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sr1 Is Nothing Then sr1.Close()
                End Try

                'Grab the file and display dates
                Dim MyDate As Date
                MyDate = File.GetLastWriteTime("\LLOrganizer\" & sd1 & backslash & Physicians)
                MessageBox.Show(MyDate, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strLine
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

            ElseIf Formname <> String.Empty Then
                Dim strLine As String
                If FoundInArray2 <> -1 Then
                    strLine = ""
                    Dim str As String
                    Dim sr2 As StreamReader
                    Try
                        ' The template is read from the shared Common Files folder rather than the
                        ' user's record folder.
                        sr2 = New StreamReader("\Program Files\Common Files\LG Templates\" & Physicians)
                        Do
                            str = sr2.ReadToEnd()
                            'Add text to the line box
                            strLine = strLine & str
                        Loop Until str = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sr2 Is Nothing Then sr2.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strLine
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True

                Else
                    'Display the message.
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
    ''' Opens Medical-Insurance.txt with the same record, then template, then message order as the
    ''' header.
    ''' </summary>
    Private Sub muInsurance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInsurance.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        'SET A FILNAME TO OPEN
        Dim MedInsurance As String
        MedInsurance = "Medical-Insurance.txt"

        'CLEAR THE TITLE BAR BOX
        Dim Formname As String
        ShareClass.LGForm = MedInsurance
        TextBox3.Clear()
        TextBox3.Text = MedInsurance
        Formname = MedInsurance


        ''FUNCTION PARAMETERS
        Dim FoundInArray1 As Integer
        'CHECK BOX A TO MAKE SURE IT IS NOT EMPTY
        Dim FoundInArray2 As Integer

        If Formname <> String.Empty Then
            'CHECK LIST TO SEE IT CONTAINS FILE ALREADY.
            FoundInArray1 = FormListBox.FindStringExact(Formname)
            FoundInArray2 = NewFormBox.FindStringExact(Formname)
            'SET RESULT VALUES

            If FoundInArray1 <> -1 Then
                Dim strLine As String = ""
                Dim str As String
                Dim backslash As String = ShareClass.BkSlsh
                Dim sd1 As String = ShareClass.SharedValue
                Dim sr1 As StreamReader
                Try
                    sr1 = New StreamReader("\LLOrganizer\" & sd1 & backslash & MedInsurance)
                    Do
                        ' This is the same two-pass read, so the text is the file contents.
                        str = sr1.ReadToEnd()
                        'Add text to the line box
                        strLine &= str
                    Loop Until str = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sr1 Is Nothing Then sr1.Close()
                End Try

                'Grab the file and display dates
                Dim MyDate As Date
                MyDate = File.GetLastWriteTime("\LLOrganizer\" & sd1 & backslash & MedInsurance)
                MessageBox.Show(MyDate, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strLine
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

            ElseIf Formname <> String.Empty Then
                Dim strLine As String
                If FoundInArray2 <> -1 Then
                    strLine = ""
                    Dim str As String
                    Dim sr2 As StreamReader
                    Try
                        ' The template is read from the shared Common Files folder rather than the
                        ' user's record folder.
                        sr2 = New StreamReader("\Program Files\Common Files\LG Templates\" & MedInsurance)
                        Do
                            str = sr2.ReadToEnd()
                            'Add text to the line box
                            strLine = strLine & str
                        Loop Until str = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sr2 Is Nothing Then sr2.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strLine
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True

                Else
                    'Display the message.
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
    ''' Opens Household-CellPhone.txt with the same record, then template, then message order as the
    ''' header.
    ''' </summary>
    Private Sub muCellPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muCellPhone.Click
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        ''Set a filname to open
        Dim CellPhone As String
        CellPhone = "Household-CellPhone.txt"

        'Clear the title bar box
        Dim Formname As String
        ShareClass.LGForm = CellPhone
        TextBox3.Clear()
        TextBox3.Text = CellPhone
        Formname = CellPhone

        'Function parameters
        Dim FoundInArray1 As Integer
        'Check box a to make sure it is not empty
        Dim FoundInArray2 As Integer

        If Formname <> String.Empty Then
            'Check the lists to see if they have the file already.
            FoundInArray1 = FormListBox.FindStringExact(Formname)
            FoundInArray2 = NewFormBox.FindStringExact(Formname)
            'set result values

            If FoundInArray1 <> -1 Then
                Dim strLine As String = ""
                Dim str As String
                Dim backslash As String = ShareClass.BkSlsh
                Dim sd1 As String = ShareClass.SharedValue
                Dim sr1 As StreamReader
                Try
                    sr1 = New StreamReader("\LLOrganizer\" & sd1 & backslash & CellPhone)
                    Do
                        ' This is the same two-pass read, so the text is the file contents.
                        str = sr1.ReadToEnd()
                        'Add text to the list box
                        strLine &= str
                    Loop Until str = Nothing
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not sr1 Is Nothing Then sr1.Close()
                End Try

                'Grab the file and display dates
                Dim MyDate As Date
                MyDate = File.GetLastWriteTime("\LLOrganizer\" & sd1 & backslash & CellPhone)
                MessageBox.Show(MyDate, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = strLine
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

            ElseIf Formname <> String.Empty Then
                Dim strLine As String
                If FoundInArray2 <> -1 Then
                    strLine = ""
                    Dim str As String
                    Dim sr2 As StreamReader
                    Try
                        ' The template is read from the shared Common Files folder rather than the
                        ' user's record folder.
                        sr2 = New StreamReader("\Program Files\Common Files\LG Templates\" & CellPhone)
                        Do
                            str = sr2.ReadToEnd()
                            'Add text to the line box
                            strLine = strLine & str
                        Loop Until str = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally
                        If Not sr2 Is Nothing Then sr2.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = strLine
                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False
                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False
                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True

                Else
                    'Display the message.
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
End Class
