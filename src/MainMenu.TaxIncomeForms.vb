Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Opens the real-estate tax sheet. It uses the profile's copy when FormListBox lists it, the
    ''' blank template when only NewFormBox lists it, and otherwise shows a not-found message. The
    ''' five sheet handlers below repeat these steps with another file name.
    ''' </summary>
    Private Sub muTaxReal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muTaxReal.Click

        ' Print is enabled before the lookup, so it stays enabled even when no sheet is found.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGfrmName As String = "Taxes-Real.txt" ' Defining form name to be used for LGfrom property and FindStringExact argument

        ' LGForm is set through the class name, so it is a Shared member. The name set here
        ' outlives this handler and is kept even when neither list holds the sheet.
        ShareClass.LGForm = LGfrmName

        TextBox3.Clear()
        ' TextBox3 shows the file name of the sheet just chosen, whether or not it is then found.
        TextBox3.Text = LGfrmName

        '---Below call the FindStringExact methods for the FormListBox and the NewFormBox for this forms 
        '---existence in the user directory (FormListBox) as well as the template directory (NewFormBox)  
        '---No call is made to the LifeGuardImport procedure in ConstructionClass as this document has no data to pre-populate
        '---IF WE ARE JUST OPENING FORM FOR VIEW ACCESS - DO NOT ADD FORM TO FormListBox

        Dim StrFndDocSlcn As String
        StrFndDocSlcn = LGfrmName ' Defining a local search string  

        Dim TaxRC As Integer
        Dim NewTR As Integer

        ' Define variables for directory path and stream reader.
        If StrFndDocSlcn <> String.Empty Then

            ' FindStringExact matches the whole item text regardless of case and returns -1 when
            ' the name is not there. The profile list is tested first, so the profile's own copy
            ' wins when both lists hold the name.
            TaxRC = FormListBox.FindStringExact(StrFndDocSlcn)
            NewTR = NewFormBox.FindStringExact(StrFndDocSlcn)

            If TaxRC <> -1 Then

                Dim Readresult As String = ""

                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ClntNme As String = ShareClass.SharedValue

                Dim textReader As StreamReader

                Try

                    ' The path is the fixed root, then the profile folder name from
                    ' ShareClass.SharedValue, then the separator in ShareClass.BkSlsh, then the
                    ' sheet file name. Both shared values must already be set when this runs.
                    textReader = New StreamReader("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)
                    Dim ReadChunk As String
                    Do

                        ' The first pass returns the whole file. A Visual Basic string compared
                        ' with = Nothing counts as equal when it is empty, so the second pass gets
                        ' "" and ends the loop. A file holding "A" gives "A".
                        ReadChunk = textReader.ReadToEnd
                        Readresult = Readresult & ReadChunk
                    Loop Until ReadChunk = Nothing

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not textReader Is Nothing Then textReader.Close()
                End Try
                'The next section is used to display the LG form last access date/time
                '----------------------------------------------------------------------------------------------

                Dim FileDteTme As DateTime = IO.File.GetLastWriteTime("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)

                ' The date comes from the file just read and is shown in the current culture's
                ' date and time format. The box is modal, so the sheet text reaches ViewBox only
                ' after the user dismisses it.
                MessageBox.Show(FileDteTme, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = Readresult

                ' While a sheet is open, the menus and buttons that start a new or other profile
                ' are disabled, and Close, Save and Delete become available.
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
                'The next section deals with opening the form from the templates that we have created.
            ElseIf StrFndDocSlcn <> String.Empty Then

                ' The ElseIf above repeats the outer test, which always passes for a literal file
                ' name. So this branch runs whenever the sheet is not in FormListBox, and it uses
                ' the template only if NewFormBox lists it.
                If NewTR <> -1 Then

                    Dim LgRdRslt As String = ""

                    Dim LgRdrDr As StreamReader

                    Try

                        ' Templates come from one fixed folder shared by all profiles, not from
                        ' the profile folder. No last-update time is shown for them.
                        LgRdrDr = New StreamReader("\Program Files\Common Files\LG Templates\" & LGfrmName)
                        Dim LgChunk As String
                        Do

                            ' This is the same two-pass read as the profile branch.
                            LgChunk = LgRdrDr.ReadToEnd
                            LgRdRslt = LgRdRslt & LgChunk
                        Loop Until LgChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally

                        If Not LgRdrDr Is Nothing Then LgRdrDr.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LgRdRslt

                    muTools.Enabled = False
                    muNew.Enabled = False
                    muOpenExtn.Enabled = False

                    btnTbOpen.Enabled = False
                    btnTbExst.Enabled = False

                    btnLgClose.Visible = True
                    btnTbSv.Enabled = True
                    muSave.Enabled = True
                Else
                    ' Nothing is loaded on this path, so ViewBox keeps whatever it showed before.
                    MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End If
            End If


            btnTbExp.Enabled = False
            btnTbImp.Enabled = False

            btnTbDel.Enabled = True

        End If
        ' These lines run on every path except the not-found message. So export and import
        ' end disabled, Delete enabled and Close shown once a sheet has opened.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False

        btnTbDel.Enabled = True
        btnLgClose.Visible = True


    End Sub

    ''' <summary>
    ''' Same steps as muTaxReal_Click for the sundry-income sheet, including the two-pass read, the
    ''' profile-before-template order and the button states.
    ''' </summary>
    Private Sub muIncSun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muIncSun.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGfrmName As String = "Income-Sundry.txt" ' Defining form name to be used for LGfrom property and FindStringExact argument

        ShareClass.LGForm = LGfrmName

        TextBox3.Clear()
        TextBox3.Text = LGfrmName

        '---Below call the FindStringExact methods for the FormListBox and the NewFormBox for this forms 
        '---existence in the user directory (FormListBox) as well as the template directory (NewFormBox)  
        '---No call is made to the LifeGuardImport procedure in ConstructionClass as this document has no data to pre-populate
        '---IF WE ARE JUST OPENING FORM FOR VIEW ACCESS - DO NOT ADD FORM TO FormListBox

        Dim StrFndDocSlcn As String
        StrFndDocSlcn = LGfrmName ' Defining a local search string

        Dim IncSundry As Integer
        Dim NewIncSun As Integer

        ' Define variables for directory path and stream reader.
        If StrFndDocSlcn <> String.Empty Then

            IncSundry = FormListBox.FindStringExact(StrFndDocSlcn)
            NewIncSun = NewFormBox.FindStringExact(StrFndDocSlcn)

            If IncSundry <> -1 Then

                Dim Readresult As String = ""

                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ClntNme As String = ShareClass.SharedValue

                Dim textReader As StreamReader

                Try

                    ' The path is built from the shared profile name and separator, as in
                    ' muTaxReal_Click.
                    textReader = New StreamReader("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)
                    Dim ReadChunk As String
                    Do

                        ReadChunk = textReader.ReadToEnd
                        Readresult = Readresult & ReadChunk
                    Loop Until ReadChunk = Nothing

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not textReader Is Nothing Then textReader.Close()
                End Try
                'The next section is used to display the LG form last access date/time
                '----------------------------------------------------------------------------------------------

                Dim FileDteTme As DateTime = IO.File.GetLastWriteTime("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)

                ' This modal box delays filling ViewBox until it is dismissed.
                MessageBox.Show(FileDteTme, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = Readresult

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
                'The next section deals with opening the form from the templates that we have created.
            ElseIf StrFndDocSlcn <> String.Empty Then

                If NewIncSun <> -1 Then

                    Dim LgRdRslt As String = ""

                    Dim LgRdrDr As StreamReader

                    Try

                        LgRdrDr = New StreamReader("\Program Files\Common Files\LG Templates\" & LGfrmName)
                        Dim LgChunk As String
                        Do

                            LgChunk = LgRdrDr.ReadToEnd
                            LgRdRslt = LgRdRslt & LgChunk
                        Loop Until LgChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally

                        If Not LgRdrDr Is Nothing Then LgRdrDr.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LgRdRslt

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
    ''' Same steps as muTaxReal_Click for the social-security income sheet.
    ''' </summary>
    Private Sub muIncSocSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muIncSocSec.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGfrmName As String = "Income-SocSec.txt" ' Defining form name to be used for LGfrom property and FindStringExact argument

        ShareClass.LGForm = LGfrmName

        TextBox3.Clear()
        TextBox3.Text = LGfrmName

        '---Below call the FindStringExact methods for the FormListBox and the NewFormBox for this forms 
        '---existence in the user directory (FormListBox) as well as the template directory (NewFormBox)  
        '---No call is made to the LifeGuardImport procedure in ConstructionClass as this document has no data to pre-populate
        '---IF WE ARE JUST OPENING FORM FOR VIEW ACCESS - DO NOT ADD FORM TO FormListBox

        Dim StrFndDocSlcn As String
        StrFndDocSlcn = LGfrmName ' Defining a local search string  

        Dim IscSocSec As Integer
        Dim NewIscSS As Integer

        ' Define variables for directory path and stream reader.
        If StrFndDocSlcn <> String.Empty Then

            IscSocSec = FormListBox.FindStringExact(StrFndDocSlcn)
            NewIscSS = NewFormBox.FindStringExact(StrFndDocSlcn)

            If IscSocSec <> -1 Then

                Dim Readresult As String = ""

                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ClntNme As String = ShareClass.SharedValue

                Dim textReader As StreamReader

                Try

                    ' The path is built from the shared profile name and separator, as in
                    ' muTaxReal_Click.
                    textReader = New StreamReader("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)
                    Dim ReadChunk As String
                    Do

                        ReadChunk = textReader.ReadToEnd
                        Readresult = Readresult & ReadChunk
                    Loop Until ReadChunk = Nothing

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not textReader Is Nothing Then textReader.Close()
                End Try
                'The next section is used to display the LG form last access date/time
                '----------------------------------------------------------------------------------------------

                Dim FileDteTme As DateTime = IO.File.GetLastWriteTime("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)

                MessageBox.Show(FileDteTme, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = Readresult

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
                'The next section deals with opening the form from the templates that we have created.
            ElseIf StrFndDocSlcn <> String.Empty Then

                If NewIscSS <> -1 Then

                    Dim LgRdRslt As String = ""

                    Dim LgRdrDr As StreamReader

                    Try

                        LgRdrDr = New StreamReader("\Program Files\Common Files\LG Templates\" & LGfrmName)
                        Dim LgChunk As String
                        Do

                            LgChunk = LgRdrDr.ReadToEnd
                            LgRdRslt = LgRdRslt & LgChunk
                        Loop Until LgChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally

                        If Not LgRdrDr Is Nothing Then LgRdrDr.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LgRdRslt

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
    ''' Same steps as muTaxReal_Click for the legal sheet.
    ''' </summary>
    Private Sub mulglLifeLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mulglLifeLine.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGfrmName As String = "Legal-LifeLine.txt" ' Defining form name to be used for LGfrom property and FindStringExact argument

        ShareClass.LGForm = LGfrmName

        TextBox3.Clear()
        TextBox3.Text = LGfrmName

        '---Below call the FindStringExact methods for the FormListBox and the NewFormBox for this forms 
        '---existence in the user directory (FormListBox) as well as the template directory (NewFormBox)  
        '---No call is made to the LifeGuardImport procedure in ConstructionClass as this document has no data to pre-populate
        '---IF WE ARE JUST OPENING FORM FOR VIEW ACCESS - DO NOT ADD FORM TO FormListBox

        Dim StrFndDocSlcn As String
        StrFndDocSlcn = LGfrmName ' Defining a local search string 

        Dim LegalLn As Integer
        Dim NewLgLn As Integer

        ' Define variables for directory path and stream reader.
        If StrFndDocSlcn <> String.Empty Then

            LegalLn = FormListBox.FindStringExact(StrFndDocSlcn)
            NewLgLn = NewFormBox.FindStringExact(StrFndDocSlcn)

            If LegalLn <> -1 Then

                Dim Readresult As String = ""

                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ClntNme As String = ShareClass.SharedValue

                Dim textReader As StreamReader

                Try

                    ' The path is built from the shared profile name and separator, as in
                    ' muTaxReal_Click.
                    textReader = New StreamReader("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)
                    Dim ReadChunk As String
                    Do

                        ReadChunk = textReader.ReadToEnd
                        Readresult = Readresult & ReadChunk
                    Loop Until ReadChunk = Nothing

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not textReader Is Nothing Then textReader.Close()
                End Try
                'The next section is used to display the LG form last access date/time
                '----------------------------------------------------------------------------------------------

                Dim FileDteTme As DateTime = IO.File.GetLastWriteTime("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)

                MessageBox.Show(FileDteTme, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = Readresult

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
                'The next section deals with opening the form from the templates that we have created.
            ElseIf StrFndDocSlcn <> String.Empty Then

                If NewLgLn <> -1 Then

                    Dim LgRdRslt As String = ""

                    Dim LgRdrDr As StreamReader

                    Try

                        LgRdrDr = New StreamReader("\Program Files\Common Files\LG Templates\" & LGfrmName)
                        Dim LgChunk As String
                        Do

                            LgChunk = LgRdrDr.ReadToEnd
                            LgRdRslt = LgRdRslt & LgChunk
                        Loop Until LgChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally

                        If Not LgRdrDr Is Nothing Then LgRdrDr.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LgRdRslt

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
    ''' Same steps as muTaxReal_Click for the life-insurance sheet.
    ''' </summary>
    Private Sub muInsLife_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInsLife.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGfrmName As String = "Insurance-Life.txt" 'Defining form name to be used for LGfrom property 

        ShareClass.LGForm = LGfrmName

        TextBox3.Clear()
        TextBox3.Text = LGfrmName

        '---Below call the FindStringExact methods for the FormListBox and the NewFormBox for this forms 
        '---existence in the user directory (FormListBox) as well as the template directory (NewFormBox) 
        '---No call is made to the LifeGuardImport procedure in ConstructionClass as this document has no data to pre-populate
        '---IF WE ARE JUST OPENING FORM FOR VIEW ACCESS - DO NOT ADD FORM TO FormListBox

        Dim StrFndDocSlcn As String

        StrFndDocSlcn = LGfrmName ' Defining a local search string 

        Dim InsLife As Integer
        Dim NewInsL As Integer

        ' Define variables for directory path and stream reader.
        If StrFndDocSlcn <> String.Empty Then

            InsLife = FormListBox.FindStringExact(StrFndDocSlcn)
            NewInsL = NewFormBox.FindStringExact(StrFndDocSlcn)

            If InsLife <> -1 Then

                Dim Readresult As String = ""

                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ClntNme As String = ShareClass.SharedValue

                Dim textReader As StreamReader

                Try

                    ' The path is built from the shared profile name and separator, as in
                    ' muTaxReal_Click.
                    textReader = New StreamReader("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)
                    Dim ReadChunk As String
                    Do

                        ReadChunk = textReader.ReadToEnd
                        Readresult = Readresult & ReadChunk

                    Loop Until ReadChunk = Nothing

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not textReader Is Nothing Then textReader.Close()
                End Try
                'The next section is used to display the LG form last access date/time
                '----------------------------------------------------------------------------------------------

                Dim FileDteTme As DateTime = IO.File.GetLastWriteTime("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)

                MessageBox.Show(FileDteTme, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = Readresult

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
                'The next section deals with opening the form from the templates that we have created.
            ElseIf StrFndDocSlcn <> String.Empty Then

                If NewInsL <> -1 Then

                    Dim LgRdRslt As String = ""

                    Dim LgRdrDr As StreamReader

                    Try

                        LgRdrDr = New StreamReader("\Program Files\Common Files\LG Templates\" & LGfrmName)
                        Dim LgChunk As String
                        Do

                            LgChunk = LgRdrDr.ReadToEnd
                            LgRdRslt = LgRdRslt & LgChunk
                        Loop Until LgChunk = Nothing
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally

                        If Not LgRdrDr Is Nothing Then LgRdrDr.Close()
                    End Try
                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LgRdRslt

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
    ''' Same steps as muTaxReal_Click for the investments sheet.
    ''' </summary>
    Private Sub muInvFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muInvFin.Click

        btnTbPnt.Enabled = True ' Set the Print button to enabled
        muPrint.Enabled = True ' Set the print menu item to enabled

        Dim LGfrmName As String = "Investments-Financial.txt" ' Defining a var for the form to be loaded


        ShareClass.LGForm = LGfrmName 'Capture LG form name before saving in user directory

        TextBox3.Clear()
        TextBox3.Text = LGfrmName

        '---Below call the FindStringExact methods for the FormListBox and the NewFormBox for this forms 
        '---existence in the user directory (FormListBox) as well as the template directory (NewFormBox)       

        Dim StrFndDocSlcn As String 'Defining an object for us to identify the doc to be opened
        StrFndDocSlcn = LGfrmName ' Defining a local search string  --- we are defining the search string as the name of the LGo form to be opened

        Dim InvFin As Integer
        Dim NewInvF As Integer

        ' Define variables for directory path and stream reader.
        If StrFndDocSlcn <> String.Empty Then

            ' A name found in both lists opens from the profile folder, never from the template.
            InvFin = FormListBox.FindStringExact(StrFndDocSlcn)
            NewInvF = NewFormBox.FindStringExact(StrFndDocSlcn)

            If InvFin <> -1 Then

                Dim Readresult As String = ""

                Dim BkSlsh As String = ShareClass.BkSlsh
                Dim ClntNme As String = ShareClass.SharedValue
                Dim textReader As StreamReader

                Try

                    ' The path is built from the shared profile name and separator, as in
                    ' muTaxReal_Click.
                    textReader = New StreamReader("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)
                    Dim ReadChunk As String
                    Do

                        ReadChunk = textReader.ReadToEnd
                        Readresult = Readresult & ReadChunk

                    Loop Until ReadChunk = Nothing


                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not textReader Is Nothing Then textReader.Close()

                End Try
                'The next section is used to display the LG form last access date/time
                '----------------------------------------------------------------------------------------------

                Dim FileDteTme As DateTime = IO.File.GetLastWriteTime("\LLOrganizer\" & ClntNme & BkSlsh & LGfrmName)

                MessageBox.Show(FileDteTme, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = Readresult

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
                'The next section deals with opening the form from the templates that we have created.
            ElseIf StrFndDocSlcn <> String.Empty Then

                If NewInvF <> -1 Then

                    Dim LgRdRslt As String = ""

                    Dim LgRdrDr As StreamReader

                    Try

                        LgRdrDr = New StreamReader("\Program Files\Common Files\LG Templates\" & LGfrmName)

                        Dim LgChunk As String
                        Do

                            LgChunk = LgRdrDr.ReadToEnd
                            LgRdRslt = LgRdRslt & LgChunk
                        Loop Until LgChunk = Nothing

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    Finally

                        If Not LgRdrDr Is Nothing Then LgRdrDr.Close()

                    End Try

                    ViewBox.Clear()
                    ViewBox.Visible = True
                    ViewBox.Text = LgRdRslt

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
    ''' Clears the shared profile name before the deletion wizard opens. The sheet handlers build
    ''' their paths from SharedValue, so a sheet opened afterwards no longer points into the
    ''' previous profile's folder until SharedValue is set again. ShowDialog is modal, so this
    ''' handler returns only after the wizard closes.
    ''' </summary>
    Private Sub muDelProWiZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muDelProWiZ.Click

        Dim profWzdName As String = ""

        ShareClass.SharedValue = profWzdName

        TextBox1.Clear()

        Dim PrflWzrd As New DelProWiz()
        PrflWzrd.ShowDialog()

    End Sub

End Class
