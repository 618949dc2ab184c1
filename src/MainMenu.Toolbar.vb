' Runs the main window's toolbar and menu actions for a set of plain-text forms kept per profile
' under \LLOrganizer\. ShareClass carries the shared state: SharedValue is the profile folder,
' BkSlsh is the separator and LGForm is the open form's file name, and these are joined into every
' read, save and delete path. Tools-menu selection changes the working directory to the profile
' folder and fills FormListBox with its .txt files and NewFormBox with the fixed form names still
' absent. A form item then looks its name up in those lists, so Tools must run first. Close and
' delete reset the controls and point the lists at a Riptide folder, while printing pages ViewBox
' text through the StringToPrint field.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing

Partial Public Class MainMenu
	Inherits System.Windows.Forms.Form


#Region "Managed by th Forms Designer"
#End Region

    ''' <summary>
    ''' Hides the two picture labels and PictureBox1, then shows PConUtil1 modally; muNew_Click does
    ''' exactly the same, so a change to one should be made to both.
    ''' </summary>
    Private Sub btnTbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbOpen.Click
        lbPic1.Visible = False
        lbpic2.Visible = False
        PictureBox1.Visible = False

        Dim POSUT As New PConUtil1
        ' ShowDialog blocks until the dialog closes; any profile name it leaves in
        ' ShareClass.SharedValue is picked up by MainMenu_Activated, not here.
        POSUT.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same hide-and-show pattern as btnTbOpen_Click but with ExistingPS; muOpenExtn_Click
    ''' duplicates it.
    ''' </summary>
    Private Sub btnTbExst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbExst.Click
        lbPic1.Visible = False
        lbpic2.Visible = False
        PictureBox1.Visible = False

        Dim NPOSUT As New ExistingPS
        NPOSUT.ShowDialog()
    End Sub

    Private Sub muNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muNew.Click
        lbPic1.Visible = False
        lbpic2.Visible = False
        PictureBox1.Visible = False

        Dim POSUT As New PConUtil1
        POSUT.ShowDialog()
    End Sub

    Private Sub muOpenExtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muOpenExtn.Click
        lbPic1.Visible = False
        lbpic2.Visible = False
        PictureBox1.Visible = False

        Dim EPS As New ExistingPS
        EPS.ShowDialog()
    End Sub

    Private Sub MainMenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.EnabledChanged
        Dim sharedvariable As String
        ' The value copied into TextBox1 here is what muTools_Select later appends to
        ' \LLOrganizer\ to find the profile folder.
        sharedvariable = ShareClass.SharedValue
        ' Activated fires each time this window regains focus, including when a dialog opened from
        ' here closes; Mono raises no Activated then, but EnabledChanged as the dialog closes.
        ' In VB a SharedValue of Nothing compares equal to "", so after the wizards
        ' clear it, TextBox1 is left as it is.
        If sharedvariable <> "" Then
            TextBox1.Clear()
            TextBox1.Text = sharedvariable
        End If

    End Sub

    ''' <summary>
    ''' Saves ViewBox to the open form's file. With BkSlsh as "\", profile "Smith" and LGForm
    ''' "Banking-Checking.txt", the path is \LLOrganizer\Smith\Banking-Checking.txt, resolved
    ''' against the root of the current drive because it starts with a backslash.
    ''' </summary>
    Private Sub btnTbSv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbSv.Click
        Dim SF As New SaveFile
        Dim BSlsh As String
        Dim ProfileName As String
        BSlsh = ShareClass.BkSlsh
        ProfileName = ShareClass.SharedValue

        Dim lgform As String
        lgform = ShareClass.LGForm

        Dim SW As StreamWriter
        ' StreamWriter(path) truncates an existing file, so each save replaces the whole file with
        ' the current ViewBox text.
        SW = New StreamWriter("\LLOrganizer\" & ProfileName & BSlsh & lgform)
        Try
            Dim writein As String
            writein = ViewBox.Text
            SW.Write(writein)
            SW.Flush()
            ' SaveFile is shown only when the write raised no error.
            SF.ShowDialog()
        Catch err As Exception
            MessageBox.Show(err.Message)
        Finally
            ' SaveFile is shown inside the Try, so this Close runs only after that dialog is
            ' dismissed and the file stays open while it is on screen.
            SW.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the saved copy of the open form, then returns the window to its no-form state:
    ''' ViewBox hidden, open controls re-enabled, save disabled and the lists refilled from
    ''' \LLOrganizer\Riptide.
    ''' </summary>
    Private Sub btnLbDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbDel.Click


        Dim lgform As String
        lgform = ShareClass.LGForm

        Dim BSlsh As String
        BSlsh = ShareClass.BkSlsh

        Dim ProfileName As String
        ProfileName = ShareClass.SharedValue

        Dim delpath As String = ("\LLOrganizer\" & ProfileName & BSlsh & lgform)

        Dim delfile As New FileInfo(delpath)

        ' When no saved file exists, the message is shown but the rest of the method still runs,
        ' so the form is closed either way.
        If delfile.Exists Then
            delfile.Delete()
            ViewBox.Clear()
        Else
            MessageBox.Show("A Previously Saved Life Guard File Doesn't Exist. The Opened Template will be Closed", "LLO Advisor", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
        ViewBox.Clear()
        ViewBox.Visible = False
        btnLgClose.Visible = False

        ' Undoes the locking done when a form was opened in muBnkChck_Click.
        muTools.Enabled = True
        muNew.Enabled = True
        muOpenExtn.Enabled = True
        btnTbOpen.Enabled = True
        btnTbExst.Enabled = True
        btnTbSv.Enabled = False

        muSave.Enabled = False


        Dim newpath As New DirectoryInfo("\LLOrganizer\")
        If Not newpath.Exists Then
            newpath.Create()
        End If
        ' CreateSubdirectory returns the existing folder when Riptide is already there, so
        ' repeated closes do not fail here.
        Dim tstdir As DirectoryInfo = newpath.CreateSubdirectory("Riptide")
        TextBox2.Clear()
        FormListBox.Items.Clear()
        NewFormBox.Items.Clear()

        Dim fldpath As String = "\LLOrganizer\"
        ' TextBox2 both shows the folder and supplies the path: "\LLOrganizer\" plus "Riptide"
        ' gives \LLOrganizer\Riptide.
        TextBox2.Text = fldpath
        Dim rip As String = "Riptide"
        TextBox2.AppendText(rip)
        Dim path As String = TextBox2.Text
        ' ChDir changes the process working directory; Dir$, CreateText and File.Exists below all
        ' take relative names and depend on it.
        ChDir(path)

        Dim strx As String
        ' Dir$ with a pattern starts a listing, each later Dir$() with no argument returns the
        ' next match, and "" ends the loop.
        strx = Dir$("*.txt")
        While strx <> ""
            FormListBox.Items.Add(strx)
            strx = Dir$()
        End While
        Dim HeaderFile As String = "Header.txt"
        Try
            ' The relative name "Riptide" creates, or truncates to empty, a file
            ' \LLOrganizer\Riptide\Riptide inside the folder just entered.
            Dim RiptideFile As StreamWriter = File.CreateText(rip)
            RiptideFile.Close()
            ' Only Header.txt is checked here, so after a close NewFormBox offers at most that one
            ' name.
            If File.Exists(HeaderFile) Then

            Else
                NewFormBox.Items.Add(HeaderFile)
            End If

        Catch ex As Exception
            MessageBox.Show("The Close Process Failed", "LifeLine Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        ' Export and import are allowed again only while no form is open; delete needs an open
        ' form.
        btnTbExp.Enabled = True
        btnTbImp.Enabled = True
        btnTbDel.Enabled = False

    End Sub

    ''' <summary>
    ''' Saves ViewBox to the open form's file and then closes the form. If the write fails the
    ''' method exits before anything is reset, and the reset that follows matches btnLgClose's
    ''' delete counterpart, also disabling printing.
    ''' </summary>
    Private Sub btnLgClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLgClose.Click

        Dim PSF As New SaveFile
        Dim BSlsh As String
        Dim ProfileName As String
        BSlsh = ShareClass.BkSlsh
        ProfileName = ShareClass.SharedValue

        Dim lgform As String
        lgform = ShareClass.LGForm

        Dim SW As StreamWriter
        ' Same path and truncating write as btnTbSv_Click.
        SW = New StreamWriter("\LLOrganizer\" & ProfileName & BSlsh & lgform)
        Try
            Dim writein As String
            writein = ViewBox.Text
            SW.Write(writein)
            SW.Flush()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' The form stays open, so its text is not lost with a failed save.
            Exit Sub
        Finally
            SW.Close()
        End Try


        ViewBox.Clear()
        ViewBox.Visible = False
        btnLgClose.Visible = False

        muTools.Enabled = True
        muNew.Enabled = True
        muOpenExtn.Enabled = True
        btnTbOpen.Enabled = True
        btnTbExst.Enabled = True
        btnTbSv.Enabled = False

        muSave.Enabled = False

        Dim newpath As New DirectoryInfo("\LLOrganizer\")
        If Not newpath.Exists Then
            newpath.Create()
        End If
        Dim tstdir As DirectoryInfo = newpath.CreateSubdirectory("Riptide")
        TextBox2.Clear()
        FormListBox.Items.Clear()
        NewFormBox.Items.Clear()

        Dim fldpath As String = "\LLOrganizer\"
        TextBox2.Text = fldpath
        Dim rip As String = "Riptide"
        TextBox2.AppendText(rip)
        Dim path As String = TextBox2.Text
        ChDir(path)

        Dim foundfile As String
        foundfile = Dir$("*.txt")
        While foundfile <> ""
            FormListBox.Items.Add(foundfile)
            foundfile = Dir$()
        End While

        Dim HeaderFile As String = "Header.txt"
        Try
            Dim RiptideFile As StreamWriter = File.CreateText(rip)
            ' Here the Riptide file is closed after the Header.txt check rather than before it;
            ' nothing between the two uses that file.
            If File.Exists(HeaderFile) Then

            Else
                NewFormBox.Items.Add(HeaderFile)

            End If
            RiptideFile.Close()


        Catch ex As Exception
            MessageBox.Show("The Close Process Failed", "LifeLine Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        btnTbExp.Enabled = True
        btnTbImp.Enabled = True
        btnTbDel.Enabled = False
        btnTbPnt.Enabled = False
        muPrint.Enabled = False

        ' SaveFile is shown only after the lists are refilled and the buttons reset, so the window
        ' behind it is already in its no-form state.
        PSF.ShowDialog()


    End Sub

    ''' <summary>
    ''' Opens the Banking-Checking form. LGForm is set first so later save, close and delete act on
    ''' this file name. A name in FormListBox is read from the profile folder; otherwise a name in
    ''' NewFormBox is read from the template folder; otherwise nothing opens.
    ''' </summary>
    Private Sub muBnkChck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muBnkChck.Click

        ' Printing is enabled before the lookup, so it stays enabled even when the not-found
        ' message exits.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim FIL As String = "Banking-Checking.txt"
        ShareClass.LGForm = FIL
        TextBox3.Clear()
        TextBox3.Text = FIL

        Dim flbx3 As String = FIL

        If Not flbx3 = String.Empty Then
            ' FindStringExact returns -1 when no item matches and compares without regard to case.
            ' Both lists come from the last muTools_Select, so without it both lookups return -1.
            Dim AvForm As Integer = FormListBox.FindStringExact(flbx3)

            Dim lgfrm As Integer = NewFormBox.FindStringExact(flbx3)
            If Not AvForm = -1 Then
                Dim SbLns As String = ""
                Dim BSlsh As String = ShareClass.BkSlsh
                Dim ProfileName As String = ShareClass.SharedValue
                Dim SR As StreamReader
                Dim RdLn As String
                Try
                    SR = New StreamReader("\LLOrganizer\" & ProfileName & BSlsh & FIL)
                    ' ReadToEnd returns the whole file on the first pass and an empty string on
                    ' the second. An empty string equals vbNullString in a VB comparison, so the
                    ' loop ends. A file holding "abc" therefore loads as "abc", exactly as saved.
                    Do
                        RdLn = SR.ReadToEnd
                        SbLns = SbLns & RdLn
                    Loop Until RdLn = vbNullString
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If Not SR Is Nothing Then SR.Close()
                End Try
                Dim flmdte As Date
                ' The date is read after the file is closed and shown before ViewBox is filled;
                ' Option Strict Off lets the Date be passed where MessageBox expects a string.
                flmdte = System.IO.File.GetLastWriteTime("\LLOrganizer\" & ProfileName & BSlsh & FIL)

                MessageBox.Show(flmdte, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)


                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = SbLns

                ' While a form is open, the commands that open or create another are disabled, so
                ' LGForm cannot change until close or delete.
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

            Else
                If Not flbx3 = String.Empty Then
                    If Not lgfrm = -1 Then
                        Dim SbLns As String = ""
                        Dim SR As StreamReader
                        Dim RdLn As String
                        Try
                            ' A template has no profile copy yet. Because LGForm is already set,
                            ' the first save writes this text into the profile folder, and after
                            ' the next Tools selection the name moves from NewFormBox to
                            ' FormListBox.
                            SR = New StreamReader("\Program Files\Common Files\LG Templates\" & FIL)
                            ' Uses the same two-pass read as the profile branch.
                            Do
                                RdLn = SR.ReadToEnd
                                SbLns = SbLns & RdLn
                            Loop Until RdLn = vbNullString
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            If Not SR Is Nothing Then SR.Close()
                        End Try
                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = SbLns
                        muTools.Enabled = False
                        muNew.Enabled = False
                        muOpenExtn.Enabled = False
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True
                        btnTbSv.Enabled = True
                        muSave.Enabled = True

                    Else
                        ' Reached when neither list holds the name, for example when the Tools
                        ' menu has not been selected since the program started.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True
            End If
        End If
        ' These lines run on every path except the not-found message.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
    ''' <summary>
    ''' Closing the main form ends the message loop when it is the startup form.
    ''' </summary>
    Private Sub muExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Clears SharedValue and TextBox1 before the export wizard, so no profile stays selected
    ''' afterwards unless the wizard sets a new SharedValue for MainMenu_Activated to copy back.
    ''' </summary>
    Private Sub btnTbExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbExp.Click
        Dim RetLn1 As String = Nothing
        ShareClass.SharedValue = RetLn1
        TextBox1.Clear()

        lbPic1.Visible = False
        lbpic2.Visible = False
        PictureBox1.Visible = False

        Dim EWz As New ExportWiZ
        EWz.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' it returns.
        EWz.Dispose()
    End Sub

    ''' <summary>
    ''' Same reset-and-wizard sequence as btnTbExp_Click, using ImportWiz.
    ''' </summary>
    Private Sub btnTbImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbImp.Click
        Dim RetLn1 As String = Nothing
        ShareClass.SharedValue = RetLn1
        TextBox1.Clear()

        lbPic1.Visible = False
        lbpic2.Visible = False
        PictureBox1.Visible = False

        Dim IWz As New ImportWiz
        IWz.ShowDialog()
        IWz.Dispose()
    End Sub

    ''' <summary>
    ''' Fires when the Tools menu is selected, before any form item runs. It builds \LLOrganizer\
    ''' plus TextBox1, for example \LLOrganizer\Smith for "Smith", and moves into it. If ChDir
    ''' fails, the lists stay empty and the method stops.
    ''' </summary>
    Private Sub muTools_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles muTools.Select

        TextBox2.Clear()
        FormListBox.Items.Clear()
        NewFormBox.Items.Clear()



        Dim fldpath As String = "\LLOrganizer\"
        TextBox2.Text = fldpath
        ' With TextBox1 empty the path is \LLOrganizer\ itself, so ChDir can succeed and
        ' FormListBox is filled from that folder before CreateText below fails.
        Dim userentry As String = TextBox1.Text
        TextBox2.AppendText(userentry)
        Dim path As String = TextBox2.Text
        Try
            ChDir(path)
        Catch ex As Exception
            MessageBox.Show("Please Select or Create a Life Line Profile", "LifeLine Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim strx As String
        strx = Dir$("*.txt")
        While strx <> ""
            FormListBox.Items.Add(strx)
            strx = Dir$()
        End While
        Dim HeaderFile As String = "Header.txt"
        ' These names must match the form items' file names exactly, since the item handlers look
        ' them up with FindStringExact in the lists filled here.
        Dim baforn As String = "Banking-Checking.txt"
        Dim baforn2 As String = "Banking-SafetyDepBox.txt"
        Dim baforn3 As String = "Banking-CreditCard.txt"
        Dim baforn4 As String = "Banking-Savings.txt"
        Dim baforn5 As String = "Banking-Misc.txt"


        Dim buforn1 As String = "Business-Ownerships.txt"
        Dim buforn2 As String = "Business-Partnerships.txt"


        Dim hoforn As String = "Household-CellPhone.txt"
        Dim hoforn2 As String = "Household-FireSafe.txt"
        Dim hoforn3 As String = "Household-Contracts.txt"
        Dim hoforn4 As String = "Household-HomeownersAssns.txt"
        Dim hoforn5 As String = "Household-PestControl.txt"
        Dim hoforn6 As String = "Household-Utilities.txt"
        Dim hoforn7 As String = "Household-Subscriptions.txt"
        Dim hoforn8 As String = "Household-Misc.txt"

        Dim ivforn As String = "Investments-RealEstate.txt"
        Dim ivforn2 As String = "Investments-Financial.txt"
        Dim ivforn3 As String = "Investments-Valuables.txt"
        Dim ivforn4 As String = "Investments-Misc.txt"
        Dim ivforn5 As String = "Investments-Trusts.txt"

        Dim forn As String = "Insurance-Auto.txt"
        Dim forn2 As String = "Insurance-Recreational.txt"
        Dim forn3 As String = "Insurance-Life.txt"
        Dim forn4 As String = "Insurance-Homeowners.txt"
        Dim forn5 As String = "Insurance-Misc.txt"

        Dim forn6 As String = "Employment-Employer.txt"
        Dim forn7 As String = "Employment-Benefits.txt"
        Dim forn8 As String = "Employment-Contract.txt"
        Dim forn9 As String = "Employment-Misc.txt"

        Dim forn10 As String = "Income-Sundry.txt"
        Dim forn11 As String = "Income-SocSec.txt"

        Dim forn12 As String = "Legal-LifeLine.txt"
        Dim forn13 As String = "Legal-Divorce.txt"
        Dim forn14 As String = "Legal-TitlesDeeds.txt"
        Dim forn15 As String = "Legal-Pending.txt"
        Dim forn16 As String = "Legal-ChildCare.txt"

        Dim forn17 As String = "Liabilities-Mortgage.txt"
        Dim forn18 As String = "Liabilities-Legal.txt"
        Dim forn19 As String = "Liabilities-Loans.txt"

        Dim forn20 As String = "Medical-Medication.txt"
        Dim forn21 As String = "Medical-Physicians.txt"
        Dim forn22 As String = "Medical-Insurance.txt"
        Dim forn23 As String = "Medical-Hospital.txt"

        Dim forn24 As String = "Personal-Obit.txt"
        Dim forn25 As String = "Personal-Misc.txt"
        Dim forn26 As String = "Personal-Burial.txt"

        Dim forn27 As String = "Affiliations-Church.txt"
        Dim forn28 As String = "Affiliations-Clubs.txt"
        Dim forn29 As String = "Affiliations-Assns.txt"

        Dim forn30 As String = "Taxes-Gov.txt"
        Dim forn31 As String = "Taxes-Real.txt"

        Dim forn32 As String = "Contact-List.txt"
        Dim forn33 As String = "Other-MiscA.txt"
        Dim forn34 As String = "Other-MiscB.txt"
        Dim forn35 As String = "Other-MiscC.txt"

        Try
            ' Creates, or truncates to empty, a file named after the profile inside the profile
            ' folder, such as \LLOrganizer\Smith\Smith; an empty name makes CreateText throw and
            ' jumps to the catch.
            Dim ProfileFile As StreamWriter = File.CreateText(userentry)

            ProfileFile.Close()
            ' Each fixed name is added to NewFormBox only when no file of that name is in the
            ' profile folder. Because FormListBox holds the folder's .txt files, a given form name
            ' appears in at most one of the two lists.
            If File.Exists(HeaderFile) Then
            Else
                NewFormBox.Items.Add(HeaderFile)

            End If

            If File.Exists(baforn) Then

            Else
                NewFormBox.Items.Add(baforn)
            End If

            If File.Exists(baforn2) Then

            Else
                NewFormBox.Items.Add(baforn2)
            End If

            If File.Exists(baforn3) Then

            Else
                NewFormBox.Items.Add(baforn3)
            End If

            If File.Exists(baforn4) Then

            Else
                NewFormBox.Items.Add(baforn4)

            End If

            If File.Exists(baforn5) Then

            Else
                NewFormBox.Items.Add(baforn5)

            End If

            If File.Exists(buforn1) Then

            Else
                NewFormBox.Items.Add(buforn1)

            End If

            If File.Exists(buforn2) Then

            Else
                NewFormBox.Items.Add(buforn2)

            End If

            ' Names are added in the order checked, so NewFormBox lists absent forms in the order
            ' of the declarations above.
            If File.Exists(hoforn) Then
            Else
                NewFormBox.Items.Add(hoforn)

            End If


            If File.Exists(hoforn2) Then
            Else
                NewFormBox.Items.Add(hoforn2)

            End If


            If File.Exists(hoforn3) Then
            Else
                NewFormBox.Items.Add(hoforn3)

            End If

            If File.Exists(hoforn4) Then
            Else
                NewFormBox.Items.Add(hoforn4)

            End If


            If File.Exists(hoforn5) Then
            Else
                NewFormBox.Items.Add(hoforn5)

            End If

            If File.Exists(hoforn6) Then
            Else
                NewFormBox.Items.Add(hoforn6)

            End If

            If File.Exists(hoforn7) Then
            Else
                NewFormBox.Items.Add(hoforn7)

            End If

            If File.Exists(hoforn8) Then
            Else
                NewFormBox.Items.Add(hoforn8)

            End If

            If File.Exists(ivforn) Then
            Else
                NewFormBox.Items.Add(ivforn)

            End If

            If File.Exists(ivforn2) Then
            Else
                NewFormBox.Items.Add(ivforn2)

            End If

            If File.Exists(ivforn3) Then
            Else
                NewFormBox.Items.Add(ivforn3)

            End If

            If File.Exists(ivforn4) Then
            Else
                NewFormBox.Items.Add(ivforn4)

            End If

            If File.Exists(ivforn5) Then
            Else
                NewFormBox.Items.Add(ivforn5)

            End If

            If File.Exists(forn) Then
            Else
                NewFormBox.Items.Add(forn)

            End If

            If File.Exists(forn2) Then
            Else
                NewFormBox.Items.Add(forn2)

            End If

            If File.Exists(forn3) Then
            Else
                NewFormBox.Items.Add(forn3)

            End If

            If File.Exists(forn4) Then
            Else
                NewFormBox.Items.Add(forn4)

            End If

            If File.Exists(forn5) Then
            Else
                NewFormBox.Items.Add(forn5)

            End If

            If File.Exists(forn6) Then
            Else
                NewFormBox.Items.Add(forn6)

            End If

            If File.Exists(forn7) Then
            Else
                NewFormBox.Items.Add(forn7)

            End If

            If File.Exists(forn8) Then
            Else
                NewFormBox.Items.Add(forn8)

            End If

            If File.Exists(forn9) Then
            Else
                NewFormBox.Items.Add(forn9)

            End If

            If File.Exists(forn10) Then
            Else
                NewFormBox.Items.Add(forn10)

            End If

            If File.Exists(forn11) Then
            Else
                NewFormBox.Items.Add(forn11)

            End If

            If File.Exists(forn12) Then
            Else
                NewFormBox.Items.Add(forn12)

            End If

            If File.Exists(forn13) Then
            Else
                NewFormBox.Items.Add(forn13)

            End If

            If File.Exists(forn14) Then
            Else
                NewFormBox.Items.Add(forn14)

            End If

            If File.Exists(forn15) Then
            Else
                NewFormBox.Items.Add(forn15)

            End If

            If File.Exists(forn16) Then
            Else
                NewFormBox.Items.Add(forn16)

            End If

            If File.Exists(forn17) Then
            Else
                NewFormBox.Items.Add(forn17)

            End If

            If File.Exists(forn18) Then
            Else
                NewFormBox.Items.Add(forn18)

            End If

            If File.Exists(forn19) Then
            Else
                NewFormBox.Items.Add(forn19)

            End If

            If File.Exists(forn20) Then
            Else
                NewFormBox.Items.Add(forn20)

            End If

            If File.Exists(forn21) Then
            Else
                NewFormBox.Items.Add(forn21)

            End If
            If File.Exists(forn22) Then
            Else
                NewFormBox.Items.Add(forn22)

            End If

            If File.Exists(forn23) Then
            Else
                NewFormBox.Items.Add(forn23)

            End If

            If File.Exists(forn24) Then
            Else
                NewFormBox.Items.Add(forn24)

            End If

            If File.Exists(forn25) Then
            Else
                NewFormBox.Items.Add(forn25)

            End If

            If File.Exists(forn26) Then
            Else
                NewFormBox.Items.Add(forn26)

            End If
            If File.Exists(forn27) Then
            Else
                NewFormBox.Items.Add(forn27)

            End If
            If File.Exists(forn28) Then
            Else
                NewFormBox.Items.Add(forn28)

            End If

            If File.Exists(forn29) Then
            Else
                NewFormBox.Items.Add(forn29)


            End If

            If File.Exists(forn30) Then
            Else
                NewFormBox.Items.Add(forn30)

            End If
            If File.Exists(forn31) Then
            Else
                NewFormBox.Items.Add(forn31)

            End If

            If File.Exists(forn32) Then
            Else
                NewFormBox.Items.Add(forn32)

            End If

            If File.Exists(forn33) Then
            Else
                NewFormBox.Items.Add(forn33)

            End If

            If File.Exists(forn34) Then
            Else
                NewFormBox.Items.Add(forn34)

            End If

            ' Adding a form means declaring its name, adding a check like this one and writing a
            ' menu handler modeled on muBnkChck_Click.
            If File.Exists(forn35) Then
            Else
                NewFormBox.Items.Add(forn35)

            End If

        Catch ex As Exception
            ' File.Exists returns False instead of throwing, so this message comes from the
            ' CreateText call; names already checked stay in NewFormBox.
            MessageBox.Show("Please Select or Create a Life Line Profile", "LifeLine Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try
    End Sub





#Region "Other"


#End Region   ' Other

    ''' <summary>
    ''' Called once per page while PrintDocument1 prints. StringToPrint holds the text not yet
    ''' printed: each call draws what fits within the margins, removes it, and asks for another page
    ''' until nothing is left.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage


        Dim charsFitted As Integer
        Dim linesFilled As Integer

        ' Mono's printer Graphics takes each unit for a point, whatever its PageUnit, while the
        ' margins come in hundredths of an inch. Measuring and drawing in points, with the margins
        ' turned into points, keeps the text inside the margins there and on Windows alike.
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' Margins are in hundredths of an inch and there are 72 points to an inch, so 0.72
        ' converts them; a 650-unit margin width (6.5 in) becomes 468 points.
        Dim toPoints As Single = 0.72F
        Dim layoutRectangle As New RectangleF( _
                e.MarginBounds.Left * toPoints, e.MarginBounds.Top * toPoints, _
                e.MarginBounds.Width * toPoints, e.MarginBounds.Height * toPoints)

        ' The measuring area is one font line shorter than the drawing rectangle, so the counted
        ' text fits the drawn area with room to spare at the bottom.
        Dim layoutSize As New SizeF( _
            e.MarginBounds.Width * toPoints, _
            e.MarginBounds.Height * toPoints - PrintFont.GetHeight(e.Graphics))
        Dim format As New StringFormat
        format.Trimming = StringTrimming.Word
        Dim StringForPage As String


        ' MeasureString fills charsFitted with the number of characters that fit; word trimming
        ' makes the page break fall on a word boundary.
        e.Graphics.MeasureString(StringToPrint, PrintFont, _
        layoutSize, format, charsFitted, linesFilled)


        ' With empty text charsFitted is 0, so one blank page prints and HasMorePages is set to
        ' False below.
        StringForPage = StringToPrint.Substring(0, charsFitted)

        e.Graphics.DrawString(StringForPage, PrintFont, _
        Brushes.Black, layoutRectangle, format)

        If charsFitted < StringToPrint.Length Then


            StringToPrint = StringToPrint.Substring(charsFitted)

            e.HasMorePages = True
        Else
            e.HasMorePages = False


            ' Restores the full text once the last page is drawn, so a later print starts from the
            ' beginning.
            StringToPrint = ViewBox.Text

        End If
    End Sub

    ''' <summary>
    ''' StringToPrint must be set before Print, because PrintPage consumes it page by page;
    ''' PrintPageSettings is applied to the document before the dialog opens.
    ''' </summary>
    Private Sub btnTbPnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbPnt.Click
        Try
            PrintDocument1.DefaultPageSettings = PrintPageSettings
            StringToPrint = ViewBox.Text
            PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If result = DialogResult.OK Then
                ' Print raises PrintPage repeatedly until a handler call sets HasMorePages to
                ' False.
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    End Class
