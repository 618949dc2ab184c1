' Six menu click handlers each load a fixed text file for one household, liability or tax record
' into ViewBox and then set the menus and toolbar for editing it. Each handler stores its file
' name in ShareClass.LGForm and TextBox3, then looks for that name in FormListBox first and in
' NewFormBox second. A match in FormListBox reads the profile's own copy under \LLOrganizer, with
' the path built from ShareClass.SharedValue and ShareClass.BkSlsh, and then shows that file's
' last write time. A match only in NewFormBox reads the blank template from the fixed Common Files
' templates folder instead. If neither box has the name, or a read fails, the handler shows a
' message and returns before its final button settings.
Partial Public Class MainMenu : Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

	''' <summary>
	''' Opens Household-HomeownersAssns.txt. The other five handlers repeat these steps with only
	''' the file name changed, so a change to how one of them reads or sets controls usually has to
	''' be made in all six.
	''' </summary>
	Private Sub muHsldHOAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muHsldHOAs.Click
		' Print is switched on before any lookup. It stays on even when the handler later exits
		' after the not-found notice or a read error.
		btnTbPnt.Enabled = True
		muPrint.Enabled = True
		Dim DayLgForm As String
		Dim ThisForm As String
		Dim tr As System.IO.StreamReader
		Dim DateLastUpd As Date
		Dim ListCt As Integer
		Dim NewListCt As Integer

		DayLgForm = "Household-HomeownersAssns.txt"
		' The shared form name is set before the lookup, so it holds this file name even when
		' nothing ends up opening.
		ShareClass.LGForm = DayLgForm

		'Clear the Text Field using TextBox3
		TextBox3.Clear()

		'Put the DayLGForm to use in the TextBox3 variable
		TextBox3.Text = (DayLgForm)

		'Set the lgTmpFormName to TextBox3.text's value
		ThisForm = DayLgForm

		'Open the Profile/PRofile-Form 
		If ThisForm <> String.Empty Then

			' FindStringExact gives -1 when no item matches exactly. Both indexes are taken before
			' branching, and only the -1 test is used later, never the position.
			ListCt = FormListBox.FindStringExact(ThisForm)
			NewListCt = NewFormBox.FindStringExact(ThisForm)
			'Existing Files open on LL Pro
			If ListCt <> -1 Then
				' FormListBox is tested first, so a name listed in both boxes opens the profile's
				' saved copy and never the template.
				Dim TextFld As String = ""
				'open existing BK file
				Dim ThisText As String
				Dim UseSlash As String = ShareClass.BkSlsh
				Dim ProfileName As String = ShareClass.SharedValue
				Try
					' The path is rooted at the current drive. For example, with SharedValue
					' "Profile1" and BkSlsh "\", it becomes
					' \LLOrganizer\Profile1\Household-HomeownersAssns.txt. If the constructor
					' throws, tr is still Nothing, which is why the Finally block tests it before
					' closing.
					tr = New System.IO.StreamReader("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
					' The first ReadToEnd returns the whole file and the second returns "", which
					' compares equal to vbNullString and ends the loop. A file holding "abc" ends
					' up as "abc".
					Do
						ThisText = tr.ReadToEnd
						TextFld = TextFld + ThisText
					Loop Until ThisText = vbNullString
				Catch ex As Exception
					' Any failure to open or read, such as a missing folder or file, is shown as
					' the exception text and ends the handler. ViewBox and the buttons then keep
					' their earlier state, apart from Print.
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					' Finally also runs on the Exit Sub above, so the reader is closed on both
					' success and failure.
					If Not tr Is Nothing Then tr.Close()
				End Try

				' The write time is read from the same path after the reader has closed, outside
				' the Try. A file removed in between gives the library's placeholder time rather
				' than an exception. The date is turned into text for the message box.
				DateLastUpd = System.IO.File.GetLastWriteTime("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
				MessageBox.Show(DateLastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				' The loaded text replaces whatever ViewBox held, and the box is made visible in
				' case it was hidden.
				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = (TextFld)
				' While the loaded text is shown, the tools, new, open and existing-file commands
				' are switched off, and save, delete and close are offered instead.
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

			ElseIf ThisForm <> String.Empty Then
				' The ElseIf test above is always true, because ThisForm comes from a non-empty
				' literal. Reaching here means only that the name was not in FormListBox, so
				' NewFormBox alone decides.
				If NewListCt <> -1 Then
					Dim TextFld As String = ""
					'open template file
					Dim ThisText As String
					Try
						' The template folder is a fixed absolute path on the current drive and
						' does not depend on the profile. No last-update date is shown for a
						' template.
						tr = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & (DayLgForm))
						Do
							ThisText = tr.ReadToEnd
							TextFld = TextFld + ThisText
						Loop Until ThisText = vbNullString
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not tr Is Nothing Then tr.Close()
					End Try
					' The template text is placed in ViewBox the same way as a saved copy, so a
					' later save has nothing to tell it apart from a profile file.
					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = (TextFld)
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					btnTbOpen.Enabled = False
					btnTbExst.Enabled = False
					btnLgClose.Visible = True
					btnTbSv.Enabled = True
					' Export, Import and Delete are not set in this branch. The lines after the If
					' set them for every path that opens a copy.
					muSave.Enabled = True

				Else
					' Reached when the name is in neither list box. Exit Sub skips every button
					' setting below, so the menus stay as they were, apart from Print.
					MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
					   "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If
			' These run once a copy has opened, not after the not-found notice, so Delete ends up
			' on and Export and Import off.
			btnTbExp.Enabled = False
			btnTbImp.Enabled = False
			btnTbDel.Enabled = True

		End If
		' Because ThisForm is never empty, the outer If always runs. On every path that reaches
		' here, these lines set the same values as the three just above.
		btnTbExp.Enabled = False
		btnTbImp.Enabled = False
		btnTbDel.Enabled = True
		' The close button was already made visible in both opening branches; this sets it again
		' on the way out.
		btnLgClose.Visible = True

	End Sub

	''' <summary>
	''' Same steps as the Homeowners Associations handler, for Household-Utilities.txt.
	''' </summary>
	Private Sub muHsldUtil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muHsldUtil.Click
		btnTbPnt.Enabled = True
		muPrint.Enabled = True
		Dim DayLgForm As String
		Dim ThisForm As String
		Dim tr As System.IO.StreamReader
		Dim DateLastUpd As Date
		Dim ListCt As Integer
		Dim NewListCt As Integer

		DayLgForm = "Household-Utilities.txt"
		' LGForm is updated even if the lookup below finds nothing, the same as in the other
		' handlers.
		ShareClass.LGForm = DayLgForm

		'Clear the Text Field using TextBox3
		TextBox3.Clear()

		'Put the DayLGForm to use in the TextBox3 variable
		TextBox3.Text = (DayLgForm)

		'Set the lgTmpFormName to TextBox3.text's value
		ThisForm = DayLgForm

		'Open the Profile/PRofile-Form 
		If ThisForm <> String.Empty Then

			ListCt = FormListBox.FindStringExact(ThisForm)
			' As before, only the -1 tests matter. A name in FormListBox opens the saved copy even
			' when NewFormBox also lists it.
			NewListCt = NewFormBox.FindStringExact(ThisForm)
			'Existing Files open on LL Pro
			If ListCt <> -1 Then
				Dim TextFld As String = ""
				'open existing BK file
				Dim ThisText As String
				Dim UseSlash As String = ShareClass.BkSlsh
				Dim ProfileName As String = ShareClass.SharedValue
				Try
					' With SharedValue "Profile1" and BkSlsh "\", this opens
					' \LLOrganizer\Profile1\Household-Utilities.txt. A failure in the constructor
					' leaves tr as Nothing for the Finally check.
					tr = New System.IO.StreamReader("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
					' The read gives the file as saved, as in the Homeowners Associations record.
					Do
						ThisText = tr.ReadToEnd
						TextFld = TextFld + ThisText
					Loop Until ThisText = vbNullString
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not tr Is Nothing Then tr.Close()
				End Try

				' The last-update notice appears before the text is shown, so the user dismisses
				' it before ViewBox changes.
				DateLastUpd = System.IO.File.GetLastWriteTime("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
				MessageBox.Show(DateLastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = (TextFld)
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

			ElseIf ThisForm <> String.Empty Then
				' Only NewFormBox is consulted here, since FormListBox did not list the name.
				If NewListCt <> -1 Then
					Dim TextFld As String = ""
					'open template file
					Dim ThisText As String
					Try
						' The template is read from the shared templates folder, not from the
						' profile, so every profile starts from the same text.
						tr = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & (DayLgForm))
						Do
							ThisText = tr.ReadToEnd
							TextFld = TextFld + ThisText
						Loop Until ThisText = vbNullString
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not tr Is Nothing Then tr.Close()
					End Try
					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = (TextFld)
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					btnTbOpen.Enabled = False
					btnTbExst.Enabled = False
					btnLgClose.Visible = True
					btnTbSv.Enabled = True
					muSave.Enabled = True

				Else
					' A name missing from both boxes ends the handler here, and the trailing
					' button settings do not run.
					MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
					   "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If
			btnTbExp.Enabled = False
			btnTbImp.Enabled = False
			btnTbDel.Enabled = True

		End If
		' These repeat the settings just above, since the outer If is always entered.
		btnTbExp.Enabled = False
		btnTbImp.Enabled = False
		btnTbDel.Enabled = True
		btnLgClose.Visible = True

	End Sub

	''' <summary>
	''' Same steps as the Homeowners Associations handler, for Household-Misc.txt.
	''' </summary>
	Private Sub muHsldMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muHsldMisc.Click
		btnTbPnt.Enabled = True
		muPrint.Enabled = True
		Dim DayLgForm As String
		Dim ThisForm As String
		Dim tr As System.IO.StreamReader
		Dim DateLastUpd As Date
		Dim ListCt As Integer
		Dim NewListCt As Integer

		DayLgForm = "Household-Misc.txt"
		ShareClass.LGForm = DayLgForm

		'Clear the Text Field using TextBox3
		TextBox3.Clear()

		'Put the DayLGForm to use in the TextBox3 variable
		TextBox3.Text = (DayLgForm)

		'Set the lgTmpFormName to TextBox3.text's value
		ThisForm = DayLgForm

		'Open the Profile/PRofile-Form 
		If ThisForm <> String.Empty Then

			' A match in FormListBox takes priority over NewFormBox.
			ListCt = FormListBox.FindStringExact(ThisForm)
			NewListCt = NewFormBox.FindStringExact(ThisForm)
			'Existing Files open on LL Pro
			If ListCt <> -1 Then
				Dim TextFld As String = ""
				'open existing BK file
				Dim ThisText As String
				Dim UseSlash As String = ShareClass.BkSlsh
				Dim ProfileName As String = ShareClass.SharedValue
				Try
					' With SharedValue "Profile1" and BkSlsh "\", the path is
					' \LLOrganizer\Profile1\Household-Misc.txt. The ReadToEnd loop stops after the
					' second, empty read.
					tr = New System.IO.StreamReader("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
					Do
						ThisText = tr.ReadToEnd
						TextFld = TextFld + ThisText
					Loop Until ThisText = vbNullString
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not tr Is Nothing Then tr.Close()
				End Try

				' The date comes from the same path that was just read and is shown only for a
				' saved copy.
				DateLastUpd = System.IO.File.GetLastWriteTime("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
				MessageBox.Show(DateLastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = (TextFld)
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

			ElseIf ThisForm <> String.Empty Then
				If NewListCt <> -1 Then
					Dim TextFld As String = ""
					'open template file
					Dim ThisText As String
					Try
						' The template path uses only the file name, so ShareClass.SharedValue has
						' no effect on this branch.
						tr = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & (DayLgForm))
						Do
							ThisText = tr.ReadToEnd
							TextFld = TextFld + ThisText
						Loop Until ThisText = vbNullString
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not tr Is Nothing Then tr.Close()
					End Try
					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = (TextFld)
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					btnTbOpen.Enabled = False
					btnTbExst.Enabled = False
					btnLgClose.Visible = True
					btnTbSv.Enabled = True
					muSave.Enabled = True

				Else
					' Print was already enabled at the top and remains so after this notice.
					MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
					   "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
	''' Same steps as the Homeowners Associations handler, for Liabilities-Loans.txt.
	''' </summary>
	Private Sub muLiabLns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muLiabLns.Click
		btnTbPnt.Enabled = True
		muPrint.Enabled = True
		Dim DayLgForm As String
		Dim ThisForm As String
		Dim tr As System.IO.StreamReader
		Dim DateLastUpd As Date
		Dim ListCt As Integer
		Dim NewListCt As Integer

		DayLgForm = "Liabilities-Loans.txt"
		ShareClass.LGForm = DayLgForm

		'Clear the Text Field using TextBox3
		TextBox3.Clear()

		'Put the DayLGForm to use in the TextBox3 variable
		TextBox3.Text = (DayLgForm)

		'Set the lgTmpFormName to TextBox3.text's value
		ThisForm = DayLgForm

		'Open the Profile/PRofile-Form 
		If ThisForm <> String.Empty Then

			' Both lookups run on every call, even though NewListCt is used only when ListCt is
			' -1.
			ListCt = FormListBox.FindStringExact(ThisForm)
			NewListCt = NewFormBox.FindStringExact(ThisForm)
			'Existing Files open on LL Pro
			If ListCt <> -1 Then
				Dim TextFld As String = ""
				'open existing BK file
				Dim ThisText As String
				Dim UseSlash As String = ShareClass.BkSlsh
				Dim ProfileName As String = ShareClass.SharedValue
				Try
					' With SharedValue "Profile1" and BkSlsh "\", the path is
					' \LLOrganizer\Profile1\Liabilities-Loans.txt.
					tr = New System.IO.StreamReader("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
					Do
						ThisText = tr.ReadToEnd
						TextFld = TextFld + ThisText
					Loop Until ThisText = vbNullString
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not tr Is Nothing Then tr.Close()
				End Try

				' The write time is taken outside the Try, so a failure here is not turned into a
				' message box by the Catch above.
				DateLastUpd = System.IO.File.GetLastWriteTime("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
				MessageBox.Show(DateLastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = (TextFld)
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

			ElseIf ThisForm <> String.Empty Then
				If NewListCt <> -1 Then
					Dim TextFld As String = ""
					'open template file
					Dim ThisText As String
					Try
						' A missing template file or folder is reported through the Catch below,
						' and the handler then ends.
						tr = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & (DayLgForm))
						Do
							ThisText = tr.ReadToEnd
							TextFld = TextFld + ThisText
						Loop Until ThisText = vbNullString
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not tr Is Nothing Then tr.Close()
					End Try
					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = (TextFld)
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					btnTbOpen.Enabled = False
					btnTbExst.Enabled = False
					btnLgClose.Visible = True
					btnTbSv.Enabled = True
					muSave.Enabled = True

				Else
					' This notice is the only outcome when neither list box holds the name.
					MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
					   "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
	''' Same steps as the Homeowners Associations handler, for Taxes-Gov.txt.
	''' </summary>
	Private Sub muTaxGov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muTaxGov.Click
		btnTbPnt.Enabled = True
		muPrint.Enabled = True
		Dim DayLgForm As String
		Dim ThisForm As String
		Dim tr As System.IO.StreamReader
		Dim DateLastUpd As Date
		Dim ListCt As Integer
		Dim NewListCt As Integer

		DayLgForm = "Taxes-Gov.txt"
		' The shared form name changes on every click, whether or not the file later opens.
		ShareClass.LGForm = DayLgForm

		'Clear the Text Field using TextBox3
		TextBox3.Clear()

		'Put the DayLGForm to use in the TextBox3 variable
		TextBox3.Text = (DayLgForm)

		'Set the lgTmpFormName to TextBox3.text's value
		ThisForm = DayLgForm

		'Open the Profile/PRofile-Form 
		If ThisForm <> String.Empty Then

			ListCt = FormListBox.FindStringExact(ThisForm)
			NewListCt = NewFormBox.FindStringExact(ThisForm)
			'Existing Files open on LL Pro
			If ListCt <> -1 Then
				Dim TextFld As String = ""
				'open existing BK file
				Dim ThisText As String
				Dim UseSlash As String = ShareClass.BkSlsh
				Dim ProfileName As String = ShareClass.SharedValue
				Try
					' With SharedValue "Profile1" and BkSlsh "\", the path is
					' \LLOrganizer\Profile1\Taxes-Gov.txt.
					tr = New System.IO.StreamReader("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
					Do
						ThisText = tr.ReadToEnd
						TextFld = TextFld + ThisText
					Loop Until ThisText = vbNullString
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not tr Is Nothing Then tr.Close()
				End Try

				DateLastUpd = System.IO.File.GetLastWriteTime("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
				' The notice is shown only for the profile copy, never for the template branch.
				MessageBox.Show(DateLastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = (TextFld)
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

			ElseIf ThisForm <> String.Empty Then
				If NewListCt <> -1 Then
					Dim TextFld As String = ""
					'open template file
					Dim ThisText As String
					Try
						' The template branch shows no date and reads from the fixed templates
						' folder.
						tr = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & (DayLgForm))
						Do
							ThisText = tr.ReadToEnd
							TextFld = TextFld + ThisText
						Loop Until ThisText = vbNullString
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not tr Is Nothing Then tr.Close()
					End Try
					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = (TextFld)
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					btnTbOpen.Enabled = False
					btnTbExst.Enabled = False
					btnLgClose.Visible = True
					btnTbSv.Enabled = True
					muSave.Enabled = True

				Else
					' Exit Sub here leaves ViewBox showing whatever it held before this click.
					MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
					   "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
	''' Same steps as the Homeowners Associations handler, for Liabilities-Legal.txt.
	''' </summary>
	Private Sub muLiabLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muLiabLeg.Click
		btnTbPnt.Enabled = True
		muPrint.Enabled = True
		Dim DayLgForm As String
		Dim ThisForm As String
		Dim tr As System.IO.StreamReader
		Dim DateLastUpd As Date
		Dim ListCt As Integer
		Dim NewListCt As Integer

		DayLgForm = "Liabilities-Legal.txt"
		ShareClass.LGForm = DayLgForm

		'Clear the Text Field using TextBox3
		TextBox3.Clear()

		'Put the DayLGForm to use in the TextBox3 variable
		TextBox3.Text = (DayLgForm)

		'Set the lgTmpFormName to TextBox3.text's value
		ThisForm = DayLgForm

		'Open the Profile/PRofile-Form 
		If ThisForm <> String.Empty Then

			' As in the other handlers, a match in FormListBox wins over NewFormBox.
			ListCt = FormListBox.FindStringExact(ThisForm)
			NewListCt = NewFormBox.FindStringExact(ThisForm)
			'Existing Files open on LL Pro
			If ListCt <> -1 Then
				Dim TextFld As String = ""
				'open existing BK file
				Dim ThisText As String
				Dim UseSlash As String = ShareClass.BkSlsh
				Dim ProfileName As String = ShareClass.SharedValue
				Try
					' With SharedValue "Profile1" and BkSlsh "\", the path is
					' \LLOrganizer\Profile1\Liabilities-Legal.txt. The Finally block closes the
					' reader on every outcome.
					tr = New System.IO.StreamReader("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
					Do
						ThisText = tr.ReadToEnd
						TextFld = TextFld + ThisText
					Loop Until ThisText = vbNullString
				Catch ex As Exception
					MessageBox.Show(ex.Message)
					Exit Sub
				Finally
					If Not tr Is Nothing Then tr.Close()
				End Try

				' The write time is read after the reader has closed, from the same path.
				DateLastUpd = System.IO.File.GetLastWriteTime("\LLOrganizer\" & ProfileName & (UseSlash & DayLgForm))
				MessageBox.Show(DateLastUpd, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

				ViewBox.Clear()
				ViewBox.Visible = True
				ViewBox.Text = (TextFld)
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

			ElseIf ThisForm <> String.Empty Then
				If NewListCt <> -1 Then
					Dim TextFld As String = ""
					'open template file
					Dim ThisText As String
					Try
						' The template comes from the shared Common Files folder, independent of
						' the current profile.
						tr = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & (DayLgForm))
						Do
							ThisText = tr.ReadToEnd
							TextFld = TextFld + ThisText
						Loop Until ThisText = vbNullString
					Catch ex As Exception
						MessageBox.Show(ex.Message)
						Exit Sub
					Finally
						If Not tr Is Nothing Then tr.Close()
					End Try
					ViewBox.Clear()
					ViewBox.Visible = True
					ViewBox.Text = (TextFld)
					muTools.Enabled = False
					muNew.Enabled = False
					muOpenExtn.Enabled = False
					btnTbOpen.Enabled = False
					btnTbExst.Enabled = False
					btnLgClose.Visible = True
					btnTbSv.Enabled = True
					muSave.Enabled = True

				Else
					' Missing from both lists: the handler shows the notice and returns before the
					' closing button settings.
					MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", _
					   "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
			End If
			btnTbExp.Enabled = False
			btnTbImp.Enabled = False
			btnTbDel.Enabled = True

		End If
		' These run only after a copy has opened, because every failure path exits earlier.
		btnTbExp.Enabled = False
		btnTbImp.Enabled = False
		btnTbDel.Enabled = True
		btnLgClose.Visible = True

	End Sub


End Class
