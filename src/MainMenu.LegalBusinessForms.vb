' Six menu handlers on the main form each open one fixed legal, household or business text file
' into ViewBox. Each handler first stores the file name in ShareClass.LGForm and TextBox3, then
' checks FormListBox. A match there reads the copy in the profile folder under \LLOrganizer\ named
' by ShareClass.SharedValue, and shows that file's last write time. Failing that, a match in
' NewFormBox reads the same-named file from the shared template folder instead, and a name in
' neither list shows a notice and stops. After a file loads, the handlers switch the toolbar and
' menus into an editing state: save, delete, print and the close button on; tools, new, open,
' existing-file, export and import off.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Runtime.InteropServices.Marshal
Imports System.IO

Partial Public Class MainMenu
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Opens Legal-Divorce.txt. The print controls, ShareClass.LGForm and TextBox3 change before
	''' any lookup, so they stay changed even when the handler later leaves on a read error or on a
	''' name found in neither list.
	''' </summary>
	Private Sub muLglDiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muLglDiv.Click
		''-open file to see if exists in app

		Me.btnTbPnt.Enabled = True
		Me.muPrint.Enabled = True

		Dim LgFile As String
		LgFile = "Legal-Divorce.txt"
		ShareClass.LGForm = LgFile

		TextBox3.Clear()
		TextBox3.Text = LgFile
		Dim SelectedFile As String = LgFile

		' LgFile is a constant here, so this test always passes; which file gets read rests only
		' on the two list lookups below.
		If SelectedFile <> String.Empty Then
			' FindStringExact ignores case and returns -1 when no item matches. Because Finder is
			' tested first, FormListBox wins whenever the name appears in both lists.
			Dim Finder As Integer = FormListBox.FindStringExact(SelectedFile)
			Dim Finder2 As Integer = NewFormBox.FindStringExact(SelectedFile)

			If Finder <> -1 Then
				Dim FileContents As String = ""

				' The path is \LLOrganizer\ + SharedValue + BkSlsh + file name, and the leading
				' backslash roots it at the current drive. For example, with SharedValue
				' "Profile1" and a backslash in BkSlsh, the path is
				' \LLOrganizer\Profile1\Legal-Divorce.txt.
				Dim BkSlsh As String = ShareClass.BkSlsh
				Dim LLName As String = ShareClass.SharedValue

				' A VB local reference starts as Nothing, so the Finally test skips Close when the
				' constructor itself threw.
				Dim SR As StreamReader
				Dim sLine As String
				Try
					' The FormListBox entry chose this branch, not the disk. If the file is absent
					' the constructor throws, its message is shown, and none of the
					' command settings below are applied.
					SR = New StreamReader("\LLOrganizer\" + LLName + BkSlsh + LgFile)
					Do
						' ReadToEnd returns the whole file on the first pass and "" on the second.
						' VB treats "" = Nothing as True, so the loop stops after two passes. A
						' file holding "abc" becomes "abc".
						sLine = SR.ReadToEnd()
						FileContents = FileContents + sLine
					Loop Until sLine = Nothing
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not SR Is Nothing Then SR.Close()
				End Try

				' The Finally block has already closed the reader, so this call queries a file the
				' handler no longer holds open. The Date is passed where text is expected and
				' appears in its default string form.
				Dim LastUpd As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" + LLName + BkSlsh + LgFile)
				MessageBox.Show(LastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = FileContents
				' These settings are set here and again at the template branch's end of the If.
				' The profile branch differs only in also setting export, import and delete
				' inline.
				muTools.Enabled = False
				muNew.Enabled = False
				muOpenExtn.Enabled = False
				Me.btnTbOpen.Enabled = False
				Me.btnTbExst.Enabled = False
				Me.btnLgClose.Visible = True
				Me.btnTbSv.Enabled = True
				Me.muSave.Enabled = True
				Me.btnTbExp.Enabled = False
				Me.btnTbImp.Enabled = False
				Me.btnTbDel.Enabled = True
			ElseIf SelectedFile <> String.Empty Then
				If Finder2 <> -1 Then
					Dim FileContents As String = ""

					Dim sr As StreamReader
					Dim sLine As String
					Try
						' Templates come from one fixed folder shared by all profiles, and no
						' last-update message is shown for them.
						sr = New StreamReader("\Program Files\Common Files\LG Templates\" + LgFile)
						Do
							sLine = sr.ReadToEnd()
							FileContents = FileContents + sLine
						Loop Until sLine = Nothing
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not sr Is Nothing Then sr.Close()
					End Try

					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = FileContents
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					Me.btnTbOpen.Enabled = False
					Me.btnTbExst.Enabled = False
					Me.btnLgClose.Visible = True
					Me.btnTbSv.Enabled = True
					Me.muSave.Enabled = True
				Else
					' Reached only when the name is in neither list. ViewBox and the editing
					' controls are left as they were, though print was already enabled above.
					MessageBox.Show("The Life Guard File could not be found. " & _
					 "Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If

			' Both loading branches fall through to here, because every failure above has already
			' left with Exit Sub.
			Me.btnTbExp.Enabled = False
			Me.btnTbImp.Enabled = False
			Me.btnTbDel.Enabled = True
		End If
		' This runs once a copy has opened, so export and import end disabled, delete ends
		' enabled and btnLgClose ends visible.
		Me.btnTbExp.Enabled = False
		Me.btnTbImp.Enabled = False
		Me.btnTbDel.Enabled = True
		Me.btnLgClose.Visible = True

		''-open file in program if it exists in directory
		''-else, open the file of the same name in the template folder,
		'' and load within the VB Program.
	End Sub

	''' <summary>
	''' Opens Legal-Pending.txt by the same two-list lookup as muLglDiv_Click; only the file name
	''' differs.
	''' </summary>
	Private Sub muLglPnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muLglPnd.Click
		''-open file to see if exists in app

		Me.btnTbPnt.Enabled = True
		Me.muPrint.Enabled = True

		Dim LgFile As String
		LgFile = "Legal-Pending.txt"
		' ShareClass.LGForm is shared state, so it now names Legal-Pending.txt even if the read
		' below fails.
		ShareClass.LGForm = LgFile

		TextBox3.Clear()
		TextBox3.Text = LgFile
		Dim SelectedFile As String = LgFile

		If SelectedFile <> String.Empty Then
			Dim Finder As Integer = FormListBox.FindStringExact(SelectedFile)
			Dim Finder2 As Integer = NewFormBox.FindStringExact(SelectedFile)
			''-open file in program if it exists in directory
			''-else, open the file of the same name in the template folder,
			'' and load within the VB Program.

			If Finder <> -1 Then
				Dim FileContents As String = ""

				Dim BkSlsh As String = ShareClass.BkSlsh
				Dim LLName As String = ShareClass.SharedValue

				Dim SR As StreamReader
				Dim sLine As String
				Try
					SR = New StreamReader("\LLOrganizer\" + LLName + BkSlsh + LgFile)
					Do
						sLine = SR.ReadToEnd()
						FileContents = FileContents + sLine
					Loop Until sLine = Nothing
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					' Close runs whether the read succeeded or threw, so the file is released
					' before the Exit Sub in the Catch takes effect.
					If Not SR Is Nothing Then SR.Close()
				End Try

				' This second use of the same path sits outside the Try, so it runs only after a
				' successful read.
				Dim LastUpd As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" + LLName + BkSlsh + LgFile)
				MessageBox.Show(LastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = FileContents
				muTools.Enabled = False
				muNew.Enabled = False
				muOpenExtn.Enabled = False
				Me.btnTbOpen.Enabled = False
				Me.btnTbExst.Enabled = False
				Me.btnLgClose.Visible = True
				Me.btnTbSv.Enabled = True
				Me.muSave.Enabled = True
				Me.btnTbExp.Enabled = False
				Me.btnTbImp.Enabled = False
				Me.btnTbDel.Enabled = True
			ElseIf SelectedFile <> String.Empty Then
				If Finder2 <> -1 Then
					Dim FileContents As String = ""

					Dim sr As StreamReader
					Dim sLine As String
					Try
						' A missing or unreadable template shows the exception message and ends
						' the handler before ViewBox is touched.
						sr = New StreamReader("\Program Files\Common Files\LG Templates\" + LgFile)
						Do
							sLine = sr.ReadToEnd()
							FileContents = FileContents + sLine
						Loop Until sLine = Nothing
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not sr Is Nothing Then sr.Close()
					End Try

					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = FileContents
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					Me.btnTbOpen.Enabled = False
					Me.btnTbExst.Enabled = False
					Me.btnLgClose.Visible = True
					Me.btnTbSv.Enabled = True
					Me.muSave.Enabled = True
				Else
					' The message asks the user to create or open a profile. No list is refreshed
					' here, so a later click repeats the same lookup.
					MessageBox.Show("The Life Guard File could not be found. " & _
					 "Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If

			Me.btnTbExp.Enabled = False
			Me.btnTbImp.Enabled = False
			Me.btnTbDel.Enabled = True
		End If
		' Export and import end disabled and delete ends enabled on every path that reaches here,
		' whichever folder supplied the text.
		Me.btnTbExp.Enabled = False
		Me.btnTbImp.Enabled = False
		Me.btnTbDel.Enabled = True
		Me.btnLgClose.Visible = True
	End Sub

	''' <summary>
	''' Opens Legal-TitlesDeeds.txt through the same profile-then-template lookup as the other
	''' handlers in this class.
	''' </summary>
	Private Sub muLglTDs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muLglTDs.Click
		''-open file to see if exists in app

		Me.btnTbPnt.Enabled = True
		Me.muPrint.Enabled = True

		Dim LgFile As String
		LgFile = "Legal-TitlesDeeds.txt"
		ShareClass.LGForm = LgFile

		TextBox3.Clear()
		TextBox3.Text = LgFile
		Dim SelectedFile As String = LgFile

		If SelectedFile <> String.Empty Then
			' Matching ignores case: an item listed as "legal-titlesdeeds.txt" still yields an
			' index other than -1 and selects the profile copy.
			Dim Finder As Integer = FormListBox.FindStringExact(SelectedFile)
			Dim Finder2 As Integer = NewFormBox.FindStringExact(SelectedFile)
			''-open file in program if it exists in directory
			''-else, open the file of the same name in the template folder,
			'' and load within the VB Program.

			If Finder <> -1 Then
				Dim FileContents As String = ""

				Dim BkSlsh As String = ShareClass.BkSlsh
				Dim LLName As String = ShareClass.SharedValue

				Dim SR As StreamReader
				Dim sLine As String
				Try
					' The whole path is built by string concatenation, so an empty SharedValue
					' puts the file directly under \LLOrganizer\ after BkSlsh.
					SR = New StreamReader("\LLOrganizer\" + LLName + BkSlsh + LgFile)
					Do
						sLine = SR.ReadToEnd()
						FileContents = FileContents + sLine
					Loop Until sLine = Nothing
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not SR Is Nothing Then SR.Close()
				End Try

				Dim LastUpd As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" + LLName + BkSlsh + LgFile)
				MessageBox.Show(LastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				' Assigning Text replaces whatever the previous handler loaded, so only one form
				' is shown in ViewBox at a time.
				ViewBox.Text = FileContents
				muTools.Enabled = False
				muNew.Enabled = False
				muOpenExtn.Enabled = False
				Me.btnTbOpen.Enabled = False
				Me.btnTbExst.Enabled = False
				Me.btnLgClose.Visible = True
				Me.btnTbSv.Enabled = True
				Me.muSave.Enabled = True
				Me.btnTbExp.Enabled = False
				Me.btnTbImp.Enabled = False
				Me.btnTbDel.Enabled = True
			ElseIf SelectedFile <> String.Empty Then
				If Finder2 <> -1 Then
					Dim FileContents As String = ""

					Dim sr As StreamReader
					Dim sLine As String
					Try
						' This path has no profile part, so the same template is read for every
						' profile.
						sr = New StreamReader("\Program Files\Common Files\LG Templates\" + LgFile)
						Do
							sLine = sr.ReadToEnd()
							FileContents = FileContents + sLine
						Loop Until sLine = Nothing
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not sr Is Nothing Then sr.Close()
					End Try

					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = FileContents
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					Me.btnTbOpen.Enabled = False
					Me.btnTbExst.Enabled = False
					Me.btnLgClose.Visible = True
					Me.btnTbSv.Enabled = True
					Me.muSave.Enabled = True
				Else
					MessageBox.Show("The Life Guard File could not be found. " & _
					 "Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If

			Me.btnTbExp.Enabled = False
			Me.btnTbImp.Enabled = False
			Me.btnTbDel.Enabled = True
		End If
		' These lines also run after the profile branch, which set the same three values already;
		' the final state is the same either way.
		Me.btnTbExp.Enabled = False
		Me.btnTbImp.Enabled = False
		Me.btnTbDel.Enabled = True
		Me.btnLgClose.Visible = True

	End Sub

	''' <summary>
	''' Opens Household-Contracts.txt. It uses the same folders and lists as the legal forms; only
	''' the name prefix differs.
	''' </summary>
	Private Sub muContracts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muContracts.Click
		''-open file to see if exists in app

		Me.btnTbPnt.Enabled = True
		Me.muPrint.Enabled = True

		Dim LgFile As String
		LgFile = "Household-Contracts.txt"
		ShareClass.LGForm = LgFile

		TextBox3.Clear()
		TextBox3.Text = LgFile
		Dim SelectedFile As String = LgFile

		If SelectedFile <> String.Empty Then
			' Both lookups run before either result is used, so NewFormBox is searched even when
			' FormListBox has already matched.
			Dim Finder As Integer = FormListBox.FindStringExact(SelectedFile)
			Dim Finder2 As Integer = NewFormBox.FindStringExact(SelectedFile)
			''-open file in program if it exists in directory
			''-else, open the file of the same name in the template folder,
			'' and load within the VB Program.

			If Finder <> -1 Then
				Dim FileContents As String = ""

				Dim BkSlsh As String = ShareClass.BkSlsh
				Dim LLName As String = ShareClass.SharedValue

				Dim SR As StreamReader
				Dim sLine As String
				Try
					' ReadToEnd returns the whole file at once, so FileContents ends up equal to
					' the file's text.
					SR = New StreamReader("\LLOrganizer\" + LLName + BkSlsh + LgFile)
					Do
						sLine = SR.ReadToEnd()
						FileContents = FileContents + sLine
					Loop Until sLine = Nothing
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not SR Is Nothing Then SR.Close()
				End Try

				' Shown only for profile copies, and before ViewBox is updated, so the date
				' appears first.
				Dim LastUpd As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" + LLName + BkSlsh + LgFile)
				MessageBox.Show(LastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = FileContents
				muTools.Enabled = False
				muNew.Enabled = False
				muOpenExtn.Enabled = False
				Me.btnTbOpen.Enabled = False
				Me.btnTbExst.Enabled = False
				Me.btnLgClose.Visible = True
				Me.btnTbSv.Enabled = True
				Me.muSave.Enabled = True
				Me.btnTbExp.Enabled = False
				Me.btnTbImp.Enabled = False
				Me.btnTbDel.Enabled = True
			ElseIf SelectedFile <> String.Empty Then
				If Finder2 <> -1 Then
					Dim FileContents As String = ""

					Dim sr As StreamReader
					Dim sLine As String
					Try
						' Only the file name varies among the handlers; this folder string is the
						' same in all six.
						sr = New StreamReader("\Program Files\Common Files\LG Templates\" + LgFile)
						Do
							sLine = sr.ReadToEnd()
							FileContents = FileContents + sLine
						Loop Until sLine = Nothing
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not sr Is Nothing Then sr.Close()
					End Try

					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = FileContents
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					Me.btnTbOpen.Enabled = False
					Me.btnTbExst.Enabled = False
					Me.btnLgClose.Visible = True
					Me.btnTbSv.Enabled = True
					Me.muSave.Enabled = True
				Else
					' The handler exits before the final block, so btnLgClose keeps whatever
					' visibility it had.
					MessageBox.Show("The Life Guard File could not be found. " & _
					 "Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If

			Me.btnTbExp.Enabled = False
			Me.btnTbImp.Enabled = False
			Me.btnTbDel.Enabled = True
		End If
		' btnLgClose becomes visible on every path that loads text, matching the state the two
		' branches set.
		Me.btnTbExp.Enabled = False
		Me.btnTbImp.Enabled = False
		Me.btnTbDel.Enabled = True
		Me.btnLgClose.Visible = True
	End Sub

	''' <summary>
	''' Same steps as muLglDiv_Click, for Business-Ownerships.txt. A name in FormListBox whose file
	''' is missing shows the reader's error instead of falling back to the template.
	''' </summary>
	Private Sub muBusOwn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muBusOwn.Click
		''-open file to see if exists in app

		Me.btnTbPnt.Enabled = True
		' Print is enabled before the lookup, so it stays on even when neither list holds the
		' name.
		Me.muPrint.Enabled = True

		Dim LgFile As String
		LgFile = "Business-Ownerships.txt"
		' Set before the lookup, as in the other handlers, so LGForm changes even when no file
		' opens.
		ShareClass.LGForm = LgFile

		TextBox3.Clear()
		TextBox3.Text = LgFile
		Dim SelectedFile As String = LgFile

		If SelectedFile <> String.Empty Then
			' Index values other than -1 are only tested, never used to select the item in either
			' list box.
			Dim Finder As Integer = FormListBox.FindStringExact(SelectedFile)
			Dim Finder2 As Integer = NewFormBox.FindStringExact(SelectedFile)
			''-open file in program if it exists in directory
			''-else, open the file of the same name in the template folder,
			'' and load within the VB Program.

			If Finder <> -1 Then
				Dim FileContents As String = ""

				Dim BkSlsh As String = ShareClass.BkSlsh
				Dim LLName As String = ShareClass.SharedValue

				Dim SR As StreamReader
				Dim sLine As String
				Try
					' Same path form as in the other handlers: \LLOrganizer\, SharedValue, BkSlsh,
					' then the file name.
					SR = New StreamReader("\LLOrganizer\" + LLName + BkSlsh + LgFile)
					Do
						sLine = SR.ReadToEnd()
						FileContents = FileContents + sLine
					Loop Until sLine = Nothing
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not SR Is Nothing Then SR.Close()
				End Try

				Dim LastUpd As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" + LLName + BkSlsh + LgFile)
				MessageBox.Show(LastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = FileContents
				muTools.Enabled = False
				muNew.Enabled = False
				muOpenExtn.Enabled = False
				Me.btnTbOpen.Enabled = False
				Me.btnTbExst.Enabled = False
				Me.btnLgClose.Visible = True
				Me.btnTbSv.Enabled = True
				Me.muSave.Enabled = True
				Me.btnTbExp.Enabled = False
				Me.btnTbImp.Enabled = False
				Me.btnTbDel.Enabled = True
			ElseIf SelectedFile <> String.Empty Then
				If Finder2 <> -1 Then
					Dim FileContents As String = ""

					Dim sr As StreamReader
					Dim sLine As String
					Try
						' No last-update message follows this read, unlike the profile branch.
						sr = New StreamReader("\Program Files\Common Files\LG Templates\" + LgFile)
						Do
							sLine = sr.ReadToEnd()
							FileContents = FileContents + sLine
						Loop Until sLine = Nothing
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not sr Is Nothing Then sr.Close()
					End Try

					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = FileContents
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					Me.btnTbOpen.Enabled = False
					Me.btnTbExst.Enabled = False
					Me.btnLgClose.Visible = True
					Me.btnTbSv.Enabled = True
					Me.muSave.Enabled = True
				Else
					MessageBox.Show("The Life Guard File could not be found. " & _
					 "Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If

			Me.btnTbExp.Enabled = False
			Me.btnTbImp.Enabled = False
			Me.btnTbDel.Enabled = True
		End If
		' Same closing state as the other handlers: export and import off, delete on, btnLgClose
		' visible.
		Me.btnTbExp.Enabled = False
		Me.btnTbImp.Enabled = False
		Me.btnTbDel.Enabled = True
		Me.btnLgClose.Visible = True
	End Sub

	''' <summary>
	''' Opens Business-Partnerships.txt through the same profile-then-template lookup as the other
	''' handlers, with the same control changes.
	''' </summary>
	Private Sub muBusPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles muBusPart.Click
		''-open file to see if exists in app

		Me.btnTbPnt.Enabled = True
		Me.muPrint.Enabled = True

		Dim LgFile As String
		LgFile = "Business-Partnerships.txt"
		ShareClass.LGForm = LgFile

		TextBox3.Clear()
		TextBox3.Text = LgFile
		Dim SelectedFile As String = LgFile

		If SelectedFile <> String.Empty Then
			' A name listed only in NewFormBox falls to the template branch; a name in neither
			' list reaches the notice below.
			Dim Finder As Integer = FormListBox.FindStringExact(SelectedFile)
			Dim Finder2 As Integer = NewFormBox.FindStringExact(SelectedFile)
			''-open file in program if it exists in directory
			''-else, open the file of the same name in the template folder,
			'' and load within the VB Program.

			If Finder <> -1 Then
				Dim FileContents As String = ""

				Dim BkSlsh As String = ShareClass.BkSlsh
				Dim LLName As String = ShareClass.SharedValue

				Dim SR As StreamReader
				Dim sLine As String
				Try
					' Any exception from opening or reading is shown by its message alone, and the
					' handler stops with ViewBox unchanged.
					SR = New StreamReader("\LLOrganizer\" + LLName + BkSlsh + LgFile)
					Do
						sLine = SR.ReadToEnd()
						FileContents = FileContents + sLine
					Loop Until sLine = Nothing
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not SR Is Nothing Then SR.Close()
				End Try

				Dim LastUpd As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" + LLName + BkSlsh + LgFile)
				MessageBox.Show(LastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = FileContents
				muTools.Enabled = False
				muNew.Enabled = False
				muOpenExtn.Enabled = False
				Me.btnTbOpen.Enabled = False
				Me.btnTbExst.Enabled = False
				Me.btnLgClose.Visible = True
				Me.btnTbSv.Enabled = True
				Me.muSave.Enabled = True
				Me.btnTbExp.Enabled = False
				Me.btnTbImp.Enabled = False
				Me.btnTbDel.Enabled = True
			ElseIf SelectedFile <> String.Empty Then
				If Finder2 <> -1 Then
					Dim FileContents As String = ""

					Dim sr As StreamReader
					Dim sLine As String
					Try
						' Reads the template of the same name. Its text is shown in ViewBox just
						' as a profile copy would be.
						sr = New StreamReader("\Program Files\Common Files\LG Templates\" + LgFile)
						Do
							sLine = sr.ReadToEnd()
							FileContents = FileContents + sLine
						Loop Until sLine = Nothing
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not sr Is Nothing Then sr.Close()
					End Try

					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = FileContents
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					Me.btnTbOpen.Enabled = False
					Me.btnTbExst.Enabled = False
					Me.btnLgClose.Visible = True
					Me.btnTbSv.Enabled = True
					Me.muSave.Enabled = True
				Else
					' Ends the handler with TextBox3 already showing Business-Partnerships.txt,
					' even though nothing was loaded.
					MessageBox.Show("The Life Guard File could not be found. " & _
					 "Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If

			Me.btnTbExp.Enabled = False
			Me.btnTbImp.Enabled = False
			Me.btnTbDel.Enabled = True
		End If
		' Reached only after text has been placed in ViewBox, since every failure path above exits
		' first.
		Me.btnTbExp.Enabled = False
		Me.btnTbImp.Enabled = False
		Me.btnTbDel.Enabled = True
		Me.btnLgClose.Visible = True
	End Sub

End Class
