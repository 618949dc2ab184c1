''' <summary>
''' Imports a profile by copying the text files of a folder on another drive into a local profile
''' folder. Browse and Back only put a folder path into TextBox1 and enable Next, and btnNext_Click
''' does all the work. It takes the chosen folder's own name as the profile name and accepts it only
''' if it is 1 to 20 letters. It then stages every known profile .txt file that is present in
''' \LLOTemp\&lt;name&gt; and compares the source and staged .txt counts. Only when the counts match
''' does it copy the staged files into \LLOrganizer\&lt;name&gt;, asking first before it replaces an
''' existing profile, and then delete the staging tree and close the form.
''' </summary>
Public Class ImportWiz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handlers below use controls such as btnNext, TextBox1 and FolderBrowserDialog1, and
    ''' these exist only after InitializeComponent has run, so no code may touch them before that
    ''' call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Leaves the wizard without importing. Anything an earlier Next click left in \LLOTemp, such
    ''' as after a declined replace, stays on disk until the next Next click deletes it at the start
    ''' of staging.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Lets the user pick the profile folder. btnNext_Click reads the path only from TextBox1, so
    ''' whatever this handler writes there is what gets imported.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' ShowDialog blocks until the dialog closes, and its result is ignored, so OK and Cancel
        ' are handled alike. After a cancel, SelectedPath keeps its previous value, which is empty
        ' before any folder has been chosen.
        Me.FolderBrowserDialog1.ShowDialog()
        Me.TextBox1.Text = FolderBrowserDialog1.SelectedPath
        ' Next is enabled even when the path is empty, so every check on the path lives in
        ' btnNext_Click. Only the count-mismatch branch there disables Next again.
        btnNext.Enabled = True

    End Sub

    ''' <summary>
    ''' Does the same as Browse: it reopens the folder dialog rather than showing an earlier page.
    ''' This is how the "&lt; Back to retry" hint in the error messages gets the user a new folder
    ''' before the next Next click.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.FolderBrowserDialog1.ShowDialog()
        Me.TextBox1.Text = FolderBrowserDialog1.SelectedPath
        ' Turns Next back on after a count mismatch in btnNext_Click has disabled it, so a new
        ' folder choice allows a fresh attempt.
        btnNext.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the whole import in one pass on the UI thread. It derives and validates the profile
    ''' name, builds four paths for each known profile file, stages the files that are present,
    ''' compares .txt counts, and then copies into \LLOrganizer. Every early exit shows a message
    ''' and leaves the form open for another try, and only the success path closes it. Failures of
    ''' File.Copy, MkDir or Directory.Delete outside the two Try blocks are not caught in this
    ''' method.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        ' Separator placed between the chosen folder's parent, the profile name and each file name
        ' when the source and temp paths are built. The \LLOTemp and \LLOrganizer roots are
        ' written with a literal backslash instead, and LLOStub follows only the profile name in
        ' those paths.
        Dim LLOStub As String = ShareClass.BkSlsh
        'get path to the profile folder
        Dim Path2 As String = Me.TextBox1.Text
        ' The profile name is the chosen folder's own name: "E:\Smith" and "/media/usb/Smith" both
        ' give "Smith". A drive root, or the empty path from a first cancelled dialog, gives "".
        Me.TextBox2.Text = System.IO.Path.GetFileName(Path2)
        ' Catches both a drive root and an empty TextBox1, because GetFileName returns "" for
        ' each. In that case nothing is copied, counted or cleared.
        If Me.TextBox2.Text = "" Then
            ' Next stays enabled here, so the user can browse again and click Next without any
            ' other reset.
            MessageBox.Show("Please browse back to the input device and make a Profile selection.", "LLO Advisor", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' ProFile holds the same text as ImportFile below, since both are read from TextBox2
            ' and nothing changes the box in between.
            Dim ProFile As String = Me.TextBox2.Text
            ' This check is the only length limit applied, since TextBox2.MaxLength does not limit
            ' text assigned from code.
            Dim MaxFNL As Integer = 20
            'check that the profile name is within the length limit and made of letters only
            If Len(ProFile) > MaxFNL Then
                ' A folder name of 21 or more characters stops here with nothing copied. The
                ' character check never sees such a name, which is why the Select Case below needs
                ' no case above 20.
                System.Windows.Forms.MessageBox.Show("Selected Profile Exceeds Maximum Length. Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Incorrect is a local that starts at 0 on every Next click, so a count from an
                ' earlier rejected name never carries over into this check.
                Dim Incorrect As Integer
                ' Correct is a fixed step of 1, which makes Incorrect the number of non-letter
                ' characters found. Only whether it is non-zero decides the outcome.
                Dim Correct As Integer = 1

                ' Each length from 1 to 20 has its own case, and lengths 0 and over 20 were turned
                ' away above, so every name that gets here is checked. Each case tests every index
                ' from 0 to Length - 1 with Char.IsLetter. That test accepts letters outside A to
                ' Z, such as accented ones, and rejects digits, spaces, dots, hyphens, apostrophes
                ' and underscores.
                Select Case ProFile.Length
                    ' Single character: "A" passes with Incorrect = 0, while "7" makes Incorrect 1
                    ' and the message below is shown.
                    Case 1
                        'one letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        ' Exit Sub leaves TextBox2 showing the rejected name but sets nothing
                        ' else. ShareClass.ImportValue is not touched, because it is assigned only
                        ' after the Select Case.
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character. Please Click < Back to retry or Click Cancel to abort. ", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Two characters: "Me" passes, while "M." fails at index 1 and gives Incorrect
                    ' = 1.
                    Case 2
                        'two letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        ' Every Exit Sub in this Select Case leaves Next enabled. After the folder
                        ' choice is corrected with Back or Browse, a new Next click reruns all
                        ' checks from the empty-name test onward.
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character. Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Three characters: "Dad" passes, and "D_d" fails only at index 1.
                    Case 3
                        'three letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Four characters: "Home" passes with all four indices tested, while "Ho e"
                    ' fails at index 2 because of the space.
                    Case 4
                        'four letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Five characters: "Smith" passes, and "Smit3" fails at index 4, the last
                    ' index tested.
                    Case 5
                        'five letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Six characters: "Estate" passes, while "E-stat" fails at index 1 for the
                    ' hyphen even though a hyphen is legal in a folder name.
                    Case 6
                        'six letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Seven characters: "Records" passes, while "Rec ord", also seven long, fails
                    ' at index 3. The case is chosen by length alone, so "Rec ords" would be
                    ' checked by the eight-character case instead.
                    Case 7
                        'seven letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Eight characters: "Docs 123" has non-letters at indices 4 to 7, so Incorrect
                    ' reaches 4. The user still sees the same single message as for one bad
                    ' character.
                    Case 8
                        'eight letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Nine characters: "Household" passes, while "Househ0ld" fails at index 6,
                    ' where a zero is used in place of the letter o.
                    Case 9
                        'nine letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Ten characters: "Ärztebrief" passes because Char.IsLetter accepts the
                    ' accented first letter. Index 9 is the last one checked here.
                    Case 10
                        'ten letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Eleven characters: "Family_Docs" fails at index 6 for the underscore, giving
                    ' Incorrect = 1.
                    Case 11
                        'eleven letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Twelve characters: "Grandparents" passes, with indices 0 through 11 tested.
                    Case 12
                        'twelve letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Thirteen characters: "Grandparents1" fails only at index 12, so a single
                    ' trailing digit is enough to reject the folder.
                    Case 13
                        'thirteen letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Fourteen characters: "Home And Farms" fails at indices 4 and 8 for its two
                    ' spaces, giving Incorrect = 2.
                    Case 14
                        'fourteen letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 13) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Fifteen characters: "Householdrecord" passes, and the checks run up to index
                    ' 14.
                    Case 15
                        'fifteen letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 13) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 14) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Sixteen characters: "Profile.Backup.A" fails at indices 7 and 14 for the
                    ' dots, giving Incorrect = 2.
                    Case 16
                        'sixteen letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 13) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 14) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 15) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Seventeen characters: a 17-letter name passes. If only its last character,
                    ' at index 16, is a digit, Incorrect = 1 and the name is rejected.
                    Case 17
                        'seventeen letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 13) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 14) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 15) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 16) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Eighteen characters: "Documents-Personal" fails only at index 9, the hyphen
                    ' between the two words.
                    Case 18
                        'eightteen letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 13) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 14) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 15) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 16) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 17) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Nineteen characters: "Retirementaccounts1" fails only at index 18, its final
                    ' digit.
                    Case 19
                        'nineteen letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 13) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 14) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 15) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 16) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 17) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 18) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    ' Twenty characters is the longest length that passes the MaxFNL test.
                    ' "Retirementaccounts12" fails at indices 18 and 19 with Incorrect = 2, while
                    ' twenty letters pass and fall through to the import below.
                    Case 20
                        'twenty letter FileName
                        If Char.IsLetter(ProFile, 0) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 1) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 2) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 3) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 4) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 5) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 6) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 7) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 8) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 9) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 10) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 11) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 12) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 13) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 14) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 15) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 16) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 17) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 18) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Char.IsLetter(ProFile, 19) = False Then
                            Incorrect = Incorrect + Correct
                        End If
                        If Incorrect <> 0 Then
                            MessageBox.Show("Selected Profile includes at least one invalid digit or character.  Please Click < Back to retry or Click Cancel to abort.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' A passing name leaves the Select Case through End Select. No Case
                            ' Else is needed because no other length can arrive here.
                            Exit Sub
                        End If
                End Select

                ' ImportFile, the validated folder name, becomes the profile folder name under
                ' both \LLOTemp and \LLOrganizer, so a profile picked at E:\Smith is stored as
                ' \LLOrganizer\Smith. ShareClass.ImportValue is set just below, before any file is
                ' touched, so it holds this name even if the import stops later.
                Dim ImportFile As String = Me.TextBox2.Text
                Dim LLO As New ShareClass

                'passes Folder Selection to Input
                ShareClass.ImportValue = ImportFile

                ' A path that starts with a backslash but has no drive letter resolves against the
                ' root of the current directory's drive. \LLOTemp and \LLOrganizer therefore live
                ' on the drive the process runs from, not on the drive being imported from.
                Dim TempFolder As String = "\LLOTemp"
                ' The folder that holds the chosen one, without a trailing separator, since LLOStub
                ' follows it: "E:\Smith" gives "E:", "/media/usb/Smith" gives "/media/usb" and
                ' "/Smith" gives "", so that the source is "\Smith\" and not "//Smith/".
                Dim Drive As String = System.IO.Path.GetDirectoryName(Path2).TrimEnd("\"c, "/"c)

                ' Shows the parent folder as it is used in the paths below. With the trailing
                ' separator stripped, "E:\Smith" displays "E:".
                Me.TextBox3.Text = Drive

                ' Source folder with a trailing separator, so that a file name can be appended
                ' directly, as the staging copies do with CurrTemp & PrsHdr. It points at the same
                ' folder as the source FileInfo paths built in each block below.
                Dim CurrTemp As String = Drive + LLOStub + ImportFile + LLOStub
                ' Staging folder for this profile. It is created only after the old temp tree has
                ' been deleted, and its .txt count is later compared with DirCount.
                Dim NewMinTemp As String = "\LLOTemp\" & ImportFile & LLOStub
                ' dir2 points at the source folder. If that folder is gone, for example because a
                ' removable drive was pulled after browsing, GetFiles throws and nothing in this
                ' method catches it.
                Dim dir2 As New System.IO.DirectoryInfo(CurrTemp)

                ' Counts every .txt file in the source folder, whether or not it is a known
                ' profile file. A source folder holding any .txt file whose name is not among
                ' those declared below gets a DirCount that staging can never reach, so such a
                ' folder is refused as corrupted.
                Dim DirCount As String = dir2.GetFiles("*.txt").Length.ToString
                ' TextBox5 shows the source count and TextBox4 later shows the staged count. Both
                ' are cleared on a mismatch or a declined replace.
                Me.TextBox5.Text = DirCount

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'BEGIN TESTING IN TEMP FOLDER BEFORE COPYING FILES TO HDD TARGET
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                'declares Personal items
                'declare paths for Personal-header file
                Dim PrsHdr As String = "Header.txt"
                ' Every block from here down follows one pattern: a FileInfo on the source file,
                ' the temp path string, a FileInfo on that temp path, and the destination path.
                ' The source FileInfo gates the staging copy, and the temp FileInfo gates the
                ' final copy. A new profile file needs all four plus both copy steps, or the count
                ' check will reject any folder that holds it.
                Dim PsnlHdr As New System.IO.FileInfo(Drive + LLOStub + ImportFile + LLOStub + PrsHdr)
                ' Temp path for the header file. It is the target of the staging copy and the
                ' source of the final copy.
                Dim PHStRt As String = "\LLOTemp\" & ImportFile & LLOStub & PrsHdr
                ' Created before the temp file exists, but its Exists is first read only in the
                ' final copy pass, after staging has been done.
                Dim mystringph As New System.IO.FileInfo(PHStRt)
                ' Destination of the header file. ChHDST2 further down belongs to
                ' Affiliations-Church.txt, so these two similar names must not be swapped when
                ' editing.
                Dim ChHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & PrsHdr

                'declare paths for Banking-Checking file
                Dim BkCk As String = "Banking-Checking.txt"
                ' A missing Banking-Checking.txt in the source is not an error. Both copy steps
                ' skip it and neither count includes it, so the counts still match.
                Dim BnCk As New System.IO.FileInfo(Drive + LLOStub + ImportFile + LLOStub + BkCk)
                Dim BckStrt As String = "\LLOTemp\" & ImportFile & LLOStub & BkCk
                Dim mystringbc As New System.IO.FileInfo(BckStrt)
                Dim CkHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & BkCk

                'declare paths for Banking-SafetyDepBox file
                Dim BkSD As String = "Banking-SafetyDepBox.txt"
                ' The temp path is held in BSDSte, not in a name ending in Strt as in the other
                ' blocks. Both copy steps for Banking-SafetyDepBox.txt use BSDSte, so it must be
                ' renamed in both places together.
                Dim BnSD As New System.IO.FileInfo(Drive + LLOStub + ImportFile + LLOStub + BkSD)
                Dim BSDSte As String = "\LLOTemp\" & ImportFile & LLOStub & BkSD
                Dim mystringsd As New System.IO.FileInfo(BSDSte)
                Dim SDHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & BkSD

                'declare paths for Banking-CreditCard File
                Dim BkCC As String = "Banking-CreditCard.txt"
                ' Banking-CreditCard.txt follows the same optional rule: present files are staged
                ' and copied, and absent ones are silently skipped.
                Dim BnCC As New System.IO.FileInfo(Drive + LLOStub + ImportFile + LLOStub + BkCC)
                Dim BCCStrt As String = "\LLOTemp\" & ImportFile & LLOStub & BkCC
                Dim mystringcc As New System.IO.FileInfo(BCCStrt)
                Dim CCHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & BkCC

                'declare paths for Banking-Savings File
                Dim BkSv As String = "Banking-Savings.txt"
                ' Windows file names ignore letter case, so a source file named
                ' banking-savings.txt is found here too. It is staged and copied under the exact
                ' spelling held in BkSv.
                Dim BnSv As New System.IO.FileInfo(Drive + LLOStub + ImportFile + LLOStub + BkSv)
                Dim BSvStrt As String = "\LLOTemp\" & ImportFile & LLOStub & BkSv
                Dim mystringsv As New System.IO.FileInfo(BSvStrt)
                Dim SvHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & BkSv

                'declare paths for Banking-Misc File
                Dim BkMz As String = "Banking-Misc.txt"
                ' From here on the path pieces are joined with & instead of +. With every operand
                ' a String, both give the same text. This is the first of six Misc files, which
                ' the numbered suffixes on mystringmz and MzHDST keep apart.
                Dim BnMz As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & BkMz)
                Dim BMzStrt As String = "\LLOTemp\" & ImportFile & LLOStub & BkMz
                Dim mystringmz As New System.IO.FileInfo(BMzStrt)
                Dim MzHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & BkMz

                'declare paths for Business-Ownerships file
                Dim BusOs As String = "Business-Ownerships.txt"
                ' Business-Ownerships.txt uses the BuOs, BsOsStrt, mystringos and OsHDST quartet.
                ' The Os part is shared only by these four variables.
                Dim BuOs As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & BusOs)
                Dim BsOsStrt As String = "\LLOTemp\" & ImportFile & LLOStub & BusOs
                Dim mystringos As New System.IO.FileInfo(BsOsStrt)
                Dim OsHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & BusOs

                'declare paths for Business-Partnership file
                Dim BusPs As String = "Business-Partnerships.txt"
                ' The name matched is Business-Partnerships.txt, plural, as the string says. A
                ' folder holding Business-Partnership.txt would fail the count check.
                Dim BuPs As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & BusPs)
                Dim BsPsStrt As String = "\LLOTemp\" & ImportFile & LLOStub & BusPs
                Dim mystringps As New System.IO.FileInfo(BsPsStrt)
                Dim PsHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & BusPs

                'declare paths for Household-CellPhone file
                Dim HsCP As String = "Household-CellPhone.txt"
                ' Household-CellPhone.txt is the first of eight Household files, and every
                ' variable in this group starts with Hu or Hs.
                Dim HuCP As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsCP)
                Dim HuCPStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsCP
                Dim mystringcp As New System.IO.FileInfo(HuCPStrt)
                Dim CpHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & HsCP

                'declare paths for Household-FireSafe file
                Dim HsFS As String = "Household-FireSafe.txt"
                ' Household-FireSafe.txt is checked and copied like the others. Its destination
                ' FsHDST sits in the same \LLOrganizer profile folder as every other file.
                Dim HuFS As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsFS)
                Dim HuFSStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsFS
                Dim mystringfs As New System.IO.FileInfo(HuFSStrt)
                Dim FsHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & HsFS

                'declare paths for Household-Contracts file
                Dim HsCs As String = "Household-Contracts.txt"
                ' mystringcs and CsHDST belong to Household-Contracts.txt, while mystringcs2 and
                ' CsHDST2 belong to Legal-ChildCare.txt further down.
                Dim HuCs As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsCs)
                Dim HuCsStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsCs
                Dim mystringcs As New System.IO.FileInfo(HuCsStrt)
                Dim CsHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & HsCs

                'declare paths for Household-HOA file
                Dim HsHO As String = "Household-HomeownersAssns.txt"
                ' The file actually looked for is Household-HomeownersAssns.txt. HoHDST is its
                ' destination, while HoHDST2 is the Insurance-Homeowners destination.
                Dim HuHO As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsHO)
                Dim HuHOStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsHO
                Dim mystringho As New System.IO.FileInfo(HuHOStrt)
                Dim HoHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & HsHO

                'declare paths for Household-PestControl file
                Dim HsPC As String = "Household-PestControl.txt"
                ' Household-PestControl.txt is staged at HuPCStrt and copied on to PcHDST, and the
                ' two passes must use these same two strings.
                Dim HuPC As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsPC)
                Dim HuPCStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsPC
                Dim mystringpc As New System.IO.FileInfo(HuPCStrt)
                Dim PcHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & HsPC

                'declare paths for Household-Utility file
                Dim HsUt As String = "Household-Utilities.txt"
                ' The name is plural, Household-Utilities.txt. A singular spelling in the source
                ' folder would count toward DirCount but never be staged.
                Dim HuUt As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsUt)
                Dim HuUtStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsUt
                Dim mystringut As New System.IO.FileInfo(HuUtStrt)
                Dim UtHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & HsUt

                'declare paths for Household-Subscriptions file
                Dim HsSb As String = "Household-Subscriptions.txt"
                ' Household-Subscriptions.txt follows the same pattern, with HuSb as the source
                ' FileInfo and mystringsb gating the final copy.
                Dim HuSb As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsSb)
                Dim HuSbStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsSb
                Dim mystringsb As New System.IO.FileInfo(HuSbStrt)
                Dim SbHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & HsSb

                'declare paths for Household-Misc file
                Dim HsMz As String = "Household-Misc.txt"
                ' This is the second Misc file, hence mystringmz2 and MzHDST2. Its temp path
                ' HuMzStrt is separate from the Investments-Misc path InMzStrt.
                Dim HuMz As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & HsMz)
                Dim HuMzStrt As String = "\LLOTemp\" & ImportFile & LLOStub & HsMz
                Dim mystringmz2 As New System.IO.FileInfo(HuMzStrt)
                Dim MzHDST2 As String = "\LLOrganizer\" & ImportFile & LLOStub & HsMz

                'declare paths for Investments-RealEstate file
                Dim InRE As String = "Investments-RealEstate.txt"
                ' Investments-RealEstate.txt begins the Investments group. Its variables use the
                ' In and Inv prefixes, which the Insurance and Income blocks also use.
                Dim InvRE As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InRE)
                Dim InReStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InRE
                Dim mystringre As New System.IO.FileInfo(InReStrt)
                Dim ReHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InRE

                'declare paths for Investments-OtherFin file
                Dim InOF As String = "Investments-Financial.txt"
                ' The file looked for is Investments-Financial.txt. The OtherFin wording in the
                ' comment plays no part in matching.
                Dim InvOF As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InOF)
                Dim InOFStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InOF
                Dim mystringof As New System.IO.FileInfo(InOFStrt)
                Dim OfHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InOF

                'declare paths for Investments-Valuables file
                Dim InVa As String = "Investments-Valuables.txt"
                ' Investments-Valuables.txt is staged at InVaStrt and copied on to VaHDST.
                Dim InvVa As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InVa)
                Dim InVaStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InVa
                Dim mystringva As New System.IO.FileInfo(InVaStrt)
                Dim VaHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InVa

                'declare paths for Investments-Misc file
                Dim InMz As String = "Investments-Misc.txt"
                ' This is the third Misc file. InMzStrt here and InMzStrt2 for Insurance-Misc
                ' differ only by a trailing 2, so they are easy to confuse in the copy steps.
                Dim InvMz As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InMz)
                Dim InMzStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InMz
                Dim mystringmz3 As New System.IO.FileInfo(InMzStrt)
                Dim MzHDST3 As String = "\LLOrganizer\" & ImportFile & LLOStub & InMz

                'declare paths for Investments-Trusts file
                Dim InTr As String = "Investments-Trusts.txt"
                ' Investments-Trusts.txt is the last Investments file. Its temp FileInfo
                ' mystringtr gates the copy to TrHDST.
                Dim InvTr As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InTr)
                Dim InTrStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InTr
                Dim mystringtr As New System.IO.FileInfo(InTrStrt)
                Dim TrHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InTr

                'declare paths for Insurance-Auto file
                Dim InAu As String = "Insurance-Auto.txt"
                ' The Insurance files reuse the In and Inv prefixes of the Investments blocks, as
                ' in InvAu next to InvRE. The file name string, not the variable prefix, tells
                ' which group a file belongs to.
                Dim InvAu As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InAu)
                Dim InAuStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InAu
                Dim mystringau As New System.IO.FileInfo(InAuStrt)
                Dim AuHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InAu

                'declare paths for Insurance-Recreational file
                Dim InRt As String = "Insurance-Recreational.txt"
                ' Insurance-Recreational.txt uses the Rt pair RtHDST and mystringrt, which appear
                ' nowhere else.
                Dim InvRt As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InRt)
                Dim InRtStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InRt
                Dim mystringrt As New System.IO.FileInfo(InRtStrt)
                Dim RtHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InRt

                'declare paths for Insurance-Life file
                Dim InLi As String = "Insurance-Life.txt"
                ' Insurance-Life.txt uses InvLi as its source FileInfo. It is unrelated to the
                ' Liabilities blocks, whose variables start with Li.
                Dim InvLi As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InLi)
                Dim InLiStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InLi
                Dim mystringli As New System.IO.FileInfo(InLiStrt)
                Dim LiHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InLi

                'declare paths for Insurance-Homeowners file
                Dim InHo As String = "Insurance-Homeowners.txt"
                ' Insurance-Homeowners.txt gets the suffixed names mystringho2 and HoHDST2,
                ' because the unsuffixed ones already belong to the Household homeowners file.
                Dim InvHo As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InHo)
                Dim InHoStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InHo
                Dim mystringho2 As New System.IO.FileInfo(InHoStrt)
                Dim HoHDST2 As String = "\LLOrganizer\" & ImportFile & LLOStub & InHo

                'declare paths for Insurance-Misc file
                Dim InMz2 As String = "Insurance-Misc.txt"
                ' This is the fourth Misc file: InvMz2, InMzStrt2, mystringmz4 and MzHDST4 all
                ' belong to Insurance-Misc.txt.
                Dim InvMz2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InMz2)
                Dim InMzStrt2 As String = "\LLOTemp\" & ImportFile & LLOStub & InMz2
                Dim mystringmz4 As New System.IO.FileInfo(InMzStrt2)
                Dim MzHDST4 As String = "\LLOrganizer\" & ImportFile & LLOStub & InMz2

                'declare paths for Employment-Employer file
                Dim EmEr As String = "Employment-Employer.txt"
                ' Employment-Employer.txt begins the four Employment blocks, whose variables use
                ' the Em and Emp prefixes.
                Dim EmpEr As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & EmEr)
                Dim EmErStrt As String = "\LLOTemp\" & ImportFile & LLOStub & EmEr
                Dim mystringer As New System.IO.FileInfo(EmErStrt)
                Dim ErHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & EmEr

                'declare paths for Employment-Benefits file
                Dim EmBe As String = "Employment-Benefits.txt"
                ' Employment-Benefits.txt is staged at EmBeStrt and copied on to BeHDST.
                Dim EmpBe As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & EmBe)
                Dim EmBeStrt As String = "\LLOTemp\" & ImportFile & LLOStub & EmBe
                Dim mystringbe As New System.IO.FileInfo(EmBeStrt)
                Dim BeHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & EmBe

                'declare paths for Employment-Contract file
                Dim EmCo As String = "Employment-Contract.txt"
                ' mystringco and CoHDST belong to Employment-Contract.txt. The contact list uses
                ' the CoLi names instead.
                Dim EmpCo As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & EmCo)
                Dim EmCoStrt As String = "\LLOTemp\" & ImportFile & LLOStub & EmCo
                Dim mystringco As New System.IO.FileInfo(EmCoStrt)
                Dim CoHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & EmCo

                'declare paths for Employment-Misc file
                Dim EmMz As String = "Employment-Misc.txt"
                ' This is the fifth Misc file, Employment-Misc.txt, paired with mystringmz5 and
                ' MzHDST5.
                Dim EmpMz As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & EmMz)
                Dim EmMzStrt As String = "\LLOTemp\" & ImportFile & LLOStub & EmMz
                Dim mystringmz5 As New System.IO.FileInfo(EmMzStrt)
                Dim MzHDST5 As String = "\LLOrganizer\" & ImportFile & LLOStub & EmMz

                'declare paths for Income-Sundry file
                Dim InSu As String = "Income-Sundry.txt"
                ' Income-Sundry.txt uses the InSu and InSum names. The In prefix again does not
                ' mean Investments or Insurance.
                Dim InSum As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InSu)
                Dim InSuStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InSu
                Dim mystringsu As New System.IO.FileInfo(InSuStrt)
                Dim SuHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InSu

                'declare paths for Income-SocSec file
                Dim InSs As String = "Income-SocSec.txt"
                ' Income-SocSec.txt uses the InSsa FileInfo for the staging check and mystringss
                ' for the final copy check.
                Dim InSsa As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & InSs)
                Dim InSsaStrt As String = "\LLOTemp\" & ImportFile & LLOStub & InSs
                Dim mystringss As New System.IO.FileInfo(InSsaStrt)
                Dim SsHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & InSs

                'declare paths for Legal-LifeLine file
                Dim LgLL As String = "Legal-LifeLine.txt"
                ' Legal-LifeLine.txt begins the five Legal blocks, whose variables start with Lg
                ' or Lgal.
                Dim LgalLL As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LgLL)
                Dim LgLLStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LgLL
                Dim mystringll As New System.IO.FileInfo(LgLLStrt)
                Dim LLHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & LgLL

                'declare paths for Legal-Divorce file
                Dim LgDr As String = "Legal-Divorce.txt"
                ' Legal-Divorce.txt is staged at LgDrStrt and copied on to DrHDST.
                Dim LgalDr As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LgDr)
                Dim LgDrStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LgDr
                Dim mystringdr As New System.IO.FileInfo(LgDrStrt)
                Dim DrHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & LgDr

                'declare paths for Legal-TitlesDeeds file
                Dim LgTD As String = "Legal-TitlesDeeds.txt"
                ' Legal-TitlesDeeds.txt uses TDHDST, with capital letters where the other
                ' destination names use mixed case.
                Dim LgalTD As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LgTD)
                Dim LgTDStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LgTD
                Dim mystringtd As New System.IO.FileInfo(LgTDStrt)
                Dim TDHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & LgTD

                'declare paths for Legal-Pending file
                Dim LgPn As String = "Legal-Pending.txt"
                ' Legal-Pending.txt follows the same optional pattern: it is skipped without error
                ' when absent from the source.
                Dim LgalPn As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LgPn)
                Dim LgPnStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LgPn
                Dim mystringpn As New System.IO.FileInfo(LgPnStrt)
                Dim PnHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & LgPn

                'declare paths for Legal-ChildCare file
                Dim LgCs As String = "Legal-ChildCare.txt"
                ' The suffixed names mystringcs2 and CsHDST2 belong to Legal-ChildCare.txt, and
                ' the unsuffixed ones to Household-Contracts.
                Dim LgalCs As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LgCs)
                Dim LgCsStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LgCs
                Dim mystringcs2 As New System.IO.FileInfo(LgCsStrt)
                Dim CsHDST2 As String = "\LLOrganizer\" & ImportFile & LLOStub & LgCs

                'declare paths for Liabilities-Mortgage file
                Dim LiMt As String = "Liabilities-Mortgage.txt"
                ' Liabilities-Mortgage.txt begins the Liabilities group, whose variables use the
                ' Li and Lia prefixes.
                Dim LiaMt As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LiMt)
                Dim LiMtStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LiMt
                Dim mystringmt As New System.IO.FileInfo(LiMtStrt)
                Dim MtHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & LiMt

                'declare paths for Liabilities-Legal file
                Dim LiLg As String = "Liabilities-Legal.txt"
                ' mystringlg and LgHDST belong to Liabilities-Legal.txt, even though the Lg prefix
                ' elsewhere marks the Legal files.
                Dim LiaLg As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LiLg)
                Dim LiLgStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LiLg
                Dim mystringlg As New System.IO.FileInfo(LiLgStrt)
                Dim LgHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & LiLg

                'declare paths for Liabilities-Loans file
                Dim LiLs As String = "Liabilities-Loans.txt"
                ' Liabilities-Loans.txt is staged at LiLsStrt and copied on to LsHDST.
                Dim LiaLs As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & LiLs)
                Dim LiLsStrt As String = "\LLOTemp\" & ImportFile & LLOStub & LiLs
                Dim mystringls As New System.IO.FileInfo(LiLsStrt)
                Dim LsHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & LiLs

                'declare paths for Medical-Medication file
                Dim MeMe As String = "Medical-Medication.txt"
                ' Medical-Medication.txt begins the four Medical blocks, whose variables start
                ' with Me.
                Dim MeMed As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & MeMe)
                Dim MeMeStrt As String = "\LLOTemp\" & ImportFile & LLOStub & MeMe
                Dim mystringme As New System.IO.FileInfo(MeMeStrt)
                Dim MeHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & MeMe

                'declare paths for Medical-Physicians file
                Dim MePy As String = "Medical-Physicians.txt"
                ' Medical-Physicians.txt uses mystringpy to gate the final copy to PyHDST.
                Dim MePhys As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & MePy)
                Dim MePyStrt As String = "\LLOTemp\" & ImportFile & LLOStub & MePy
                Dim mystringpy As New System.IO.FileInfo(MePyStrt)
                Dim PyHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & MePy

                'declare paths for Medical-Insurance file
                Dim MeIc As String = "Medical-Insurance.txt"
                ' MeIcs is checked again in the final copy pass in place of mystringic. With
                ' matching counts the two checks agree, as the note at that step explains.
                Dim MeIcs As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & MeIc)
                Dim MeIcsStrt As String = "\LLOTemp\" & ImportFile & LLOStub & MeIc
                Dim mystringic As New System.IO.FileInfo(MeIcsStrt)
                Dim IcHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & MeIc

                'declare paths for Medical-Hospital file
                Dim MeHl As String = "Medical-Hospital.txt"
                ' MeHosp is also read again in the final copy pass, where it decides whether
                ' MeHlStrt is copied to HlHDST.
                Dim MeHosp As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & MeHl)
                Dim MeHlStrt As String = "\LLOTemp\" & ImportFile & LLOStub & MeHl
                Dim mystringhl As New System.IO.FileInfo(MeHlStrt)
                Dim HlHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & MeHl

                'declare paths for Personal-Obit file
                Dim PeOb As String = "Personal-Obit.txt"
                ' Personal-Obit.txt uses PBO as its source FileInfo. PBO also gates the final copy
                ' instead of mystringob.
                Dim PBO As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & PeOb)
                Dim PeObStrt As String = "\LLOTemp\" & ImportFile & LLOStub & PeOb
                Dim mystringob As New System.IO.FileInfo(PeObStrt)
                Dim ObHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & PeOb

                'declare paths for Personal-Misc file
                Dim PeMz As String = "Personal-Misc.txt"
                ' This is the sixth and last Misc file, Personal-Misc.txt, with mystringmz6 and
                ' MzHDST6.
                Dim PBMz As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & PeMz)
                Dim PeMzStrt As String = "\LLOTemp\" & ImportFile & LLOStub & PeMz
                Dim mystringmz6 As New System.IO.FileInfo(PeMzStrt)
                Dim MzHDST6 As String = "\LLOrganizer\" & ImportFile & LLOStub & PeMz

                'declare paths for Personal-Burial file
                Dim PeBu As String = "Personal-Burial.txt"
                ' Personal-Burial.txt is staged at PeBuStrt. Its source FileInfo PeBur is reused
                ' to gate the copy to BuHDST.
                Dim PeBur As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & PeBu)
                Dim PeBuStrt As String = "\LLOTemp\" & ImportFile & LLOStub & PeBu
                Dim mystringbu As New System.IO.FileInfo(PeBuStrt)
                Dim BuHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & PeBu

                'declare paths for Affiliations-Church  file
                Dim AfCh As String = "Affiliations-Church.txt"
                ' ChHDST2 is the Affiliations-Church destination. The unsuffixed ChHDST holds the
                ' Header.txt destination.
                Dim AfCh2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & AfCh)
                Dim AfChStrt As String = "\LLOTemp\" & ImportFile & LLOStub & AfCh
                Dim mystringch As New System.IO.FileInfo(AfChStrt)
                Dim ChHDST2 As String = "\LLOrganizer\" & ImportFile & LLOStub & AfCh

                'declare paths for Affiliations-Clubs  file
                Dim AfCb As String = "Affiliations-Clubs.txt"
                ' Affiliations-Clubs.txt uses the Cb names, with AfCb2 as the source FileInfo that
                ' both copy passes check.
                Dim AfCb2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & AfCb)
                Dim AfCbStrt As String = "\LLOTemp\" & ImportFile & LLOStub & AfCb
                Dim mystringcb As New System.IO.FileInfo(AfCbStrt)
                Dim CbHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & AfCb

                'declare paths for Affiliations-Assns  file
                Dim AfAs As String = "Affiliations-Assns.txt"
                ' Affiliations-Assns.txt uses AfAs2 for both checks. Its temp FileInfo mystringas
                ' is not the one consulted.
                Dim AfAs2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & AfAs)
                Dim AfAsStrt As String = "\LLOTemp\" & ImportFile & LLOStub & AfAs
                Dim mystringas As New System.IO.FileInfo(AfAsStrt)
                Dim AsHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & AfAs

                'declare paths for Taxes-Gov  file
                Dim TxGv As String = "Taxes-Gov.txt"
                ' Taxes-Gov.txt uses the Xg names XgHDST and mystringxg, which appear nowhere
                ' else.
                Dim TxGv2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & TxGv)
                Dim TxGvStrt As String = "\LLOTemp\" & ImportFile & LLOStub & TxGv
                Dim mystringxg As New System.IO.FileInfo(TxGvStrt)
                Dim XgHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & TxGv

                'declare paths for Taxes-Real  file
                Dim TxRe As String = "Taxes-Real.txt"
                ' Taxes-Real.txt uses the Xr names. Its destination XrHDST is unrelated to the
                ' Investments-RealEstate destination ReHDST.
                Dim TxRe2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & TxRe)
                Dim TxReStrt As String = "\LLOTemp\" & ImportFile & LLOStub & TxRe
                Dim mystringxr As New System.IO.FileInfo(TxReStrt)
                Dim XrHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & TxRe

                'declare paths for Contacts-List  file
                Dim CoLi As String = "Contact-List.txt"
                ' The name looked for is Contact-List.txt, with a singular Contact. Its final copy
                ' is one of the four that pass the overwrite flag.
                Dim CoLi2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & CoLi)
                Dim CoLiStrt As String = "\LLOTemp\" & ImportFile & LLOStub & CoLi
                Dim mystringcl As New System.IO.FileInfo(CoLiStrt)
                Dim ClHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & CoLi

                'declare paths for Custom-Misc-ItemA  file
                Dim CmA As String = "Other-MiscA.txt"
                ' Looks for Other-MiscA.txt. The Custom wording in the comment plays no part in
                ' matching.
                Dim CmA2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & CmA)
                Dim CmAStrt As String = "\LLOTemp\" & ImportFile & LLOStub & CmA
                Dim mystringma As New System.IO.FileInfo(CmAStrt)
                Dim MaHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & CmA

                'declare paths for Custom-Misc-ItemB  file
                Dim CmB As String = "Other-MiscB.txt"
                ' Other-MiscB.txt follows the same pattern and is also copied with overwrite
                ' allowed in the final pass.
                Dim CmB2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & CmB)
                Dim CmBStrt As String = "\LLOTemp\" & ImportFile & LLOStub & CmB
                Dim mystringmb As New System.IO.FileInfo(CmBStrt)
                Dim MbHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & CmB

                'declare paths for Custom-Misc-ItemC  file
                Dim CmC As String = "Other-MiscC.txt"
                ' This is the last known file, which makes fifty-six names in all. That caps how
                ' many .txt files a source folder can hold and still pass the count check.
                Dim CmC2 As New System.IO.FileInfo(Drive & LLOStub & ImportFile & LLOStub & CmC)
                Dim CmCStrt As String = "\LLOTemp\" & ImportFile & LLOStub & CmC
                Dim mystringmc As New System.IO.FileInfo(CmCStrt)
                Dim McHDST As String = "\LLOrganizer\" & ImportFile & LLOStub & CmC

                'clear TempFolder
                Try
                    ' Removes the whole temp tree left by an earlier run, for example after a
                    ' declined replace, so the count below sees only this run's copies. If the
                    ' delete throws, the message is shown and the import stops.
                    If System.IO.Directory.Exists(TempFolder) Then
                        System.IO.Directory.Delete(TempFolder, True)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

                'create temp folder for the profile
                MkDir(NewMinTemp)

                'copy files to temp folder
                If PsnlHdr.Exists Then
                    ' MkDir just above creates the staging folder right after the old tree was
                    ' removed, so every copy here lands in an empty folder and the True overwrite
                    ' flag has no effect on this pass. The source CurrTemp & PrsHdr is the same
                    ' file that PsnlHdr checked.
                    System.IO.File.Copy(CurrTemp & PrsHdr, PHStRt, True)
                End If

                If BnCk.Exists Then
                    ' Each staging copy is gated by the source FileInfo of its block, so only
                    ' files present in the chosen folder are staged, and each is staged under its
                    ' own name.
                    System.IO.File.Copy(CurrTemp & BkCk, BckStrt, True)
                End If

                If BnSD.Exists Then
                    System.IO.File.Copy(CurrTemp & BkSD, BSDSte, True)
                End If

                If BnCC.Exists Then
                    System.IO.File.Copy(CurrTemp & BkCC, BCCStrt, True)
                End If

                If BnSv.Exists Then
                    System.IO.File.Copy(CurrTemp & BkSv, BSvStrt, True)
                End If

                If BnMz.Exists Then
                    ' Banking-Misc.txt is staged at BMzStrt, which the final pass reads back
                    ' through mystringmz.
                    System.IO.File.Copy(CurrTemp & BkMz, BMzStrt, True)
                End If

                If BuOs.Exists Then
                    System.IO.File.Copy(CurrTemp & BusOs, BsOsStrt, True)
                End If

                If BuPs.Exists Then
                    System.IO.File.Copy(CurrTemp & BusPs, BsPsStrt, True)
                End If

                If HuCP.Exists Then
                    System.IO.File.Copy(CurrTemp & HsCP, HuCPStrt, True)
                End If

                If HuFS.Exists Then
                    System.IO.File.Copy(CurrTemp & HsFS, HuFSStrt, True)
                End If

                If HuCs.Exists Then
                    System.IO.File.Copy(CurrTemp & HsCs, HuCsStrt, True)
                End If

                If HuHO.Exists Then
                    ' The homeowners-association file is staged under its own name. Its final
                    ' destination is HoHDST, not HoHDST2.
                    System.IO.File.Copy(CurrTemp & HsHO, HuHOStrt, True)
                End If

                If HuPC.Exists Then
                    System.IO.File.Copy(CurrTemp & HsPC, HuPCStrt, True)
                End If

                If HuUt.Exists Then
                    System.IO.File.Copy(CurrTemp & HsUt, HuUtStrt, True)
                End If

                If HuSb.Exists Then
                    System.IO.File.Copy(CurrTemp & HsSb, HuSbStrt, True)
                End If

                If HuMz.Exists Then
                    System.IO.File.Copy(CurrTemp & HsMz, HuMzStrt, True)
                End If

                If InvRE.Exists Then
                    System.IO.File.Copy(CurrTemp & InRE, InReStrt, True)
                End If

                If InvOF.Exists Then
                    System.IO.File.Copy(CurrTemp & InOF, InOFStrt, True)
                End If

                If InvVa.Exists Then
                    System.IO.File.Copy(CurrTemp & InVa, InVaStrt, True)
                End If

                If InvMz.Exists Then
                    ' Investments-Misc.txt goes to InMzStrt. The Insurance-Misc copy to InMzStrt2
                    ' comes a few steps below.
                    System.IO.File.Copy(CurrTemp & InMz, InMzStrt, True)
                End If

                If InvTr.Exists Then
                    System.IO.File.Copy(CurrTemp & InTr, InTrStrt, True)
                End If

                If InvAu.Exists Then
                    System.IO.File.Copy(CurrTemp & InAu, InAuStrt, True)
                End If

                If InvRt.Exists Then
                    System.IO.File.Copy(CurrTemp & InRt, InRtStrt, True)
                End If

                If InvLi.Exists Then
                    System.IO.File.Copy(CurrTemp & InLi, InLiStrt, True)
                End If

                If InvHo.Exists Then
                    System.IO.File.Copy(CurrTemp & InHo, InHoStrt, True)
                End If

                If InvMz2.Exists Then
                    ' Insurance-Misc.txt is staged at InMzStrt2, matching the mystringmz4 check in
                    ' the final pass.
                    System.IO.File.Copy(CurrTemp & InMz2, InMzStrt2, True)
                End If

                If EmpEr.Exists Then
                    System.IO.File.Copy(CurrTemp & EmEr, EmErStrt, True)
                End If

                If EmpBe.Exists Then
                    System.IO.File.Copy(CurrTemp & EmBe, EmBeStrt, True)
                End If

                If EmpCo.Exists Then
                    System.IO.File.Copy(CurrTemp & EmCo, EmCoStrt, True)
                End If

                If EmpMz.Exists Then
                    System.IO.File.Copy(CurrTemp & EmMz, EmMzStrt, True)
                End If

                If InSum.Exists Then
                    System.IO.File.Copy(CurrTemp & InSu, InSuStrt, True)
                End If

                If InSsa.Exists Then
                    System.IO.File.Copy(CurrTemp & InSs, InSsaStrt, True)
                End If

                If LgalLL.Exists Then
                    System.IO.File.Copy(CurrTemp & LgLL, LgLLStrt, True)
                End If

                If LgalDr.Exists Then
                    System.IO.File.Copy(CurrTemp & LgDr, LgDrStrt, True)
                End If

                If LgalTD.Exists Then
                    System.IO.File.Copy(CurrTemp & LgTD, LgTDStrt, True)
                End If

                If LgalPn.Exists Then
                    System.IO.File.Copy(CurrTemp & LgPn, LgPnStrt, True)
                End If

                If LgalCs.Exists Then
                    System.IO.File.Copy(CurrTemp & LgCs, LgCsStrt, True)
                End If

                If LiaMt.Exists Then
                    System.IO.File.Copy(CurrTemp & LiMt, LiMtStrt, True)
                End If

                If LiaLg.Exists Then
                    System.IO.File.Copy(CurrTemp & LiLg, LiLgStrt, True)
                End If

                If LiaLs.Exists Then
                    System.IO.File.Copy(CurrTemp & LiLs, LiLsStrt, True)
                End If

                If MeMed.Exists Then
                    System.IO.File.Copy(CurrTemp & MeMe, MeMeStrt, True)
                End If

                If MePhys.Exists Then
                    System.IO.File.Copy(CurrTemp & MePy, MePyStrt, True)
                End If

                If MeIcs.Exists Then
                    ' MeIcs is consulted here and again in the final pass. The source folder does
                    ' not change between the two reads.
                    System.IO.File.Copy(CurrTemp & MeIc, MeIcsStrt, True)
                End If

                If MeHosp.Exists Then
                    System.IO.File.Copy(CurrTemp & MeHl, MeHlStrt, True)
                End If

                If PBO.Exists Then
                    System.IO.File.Copy(CurrTemp & PeOb, PeObStrt, True)
                End If

                If PBMz.Exists Then
                    System.IO.File.Copy(CurrTemp & PeMz, PeMzStrt, True)
                End If

                If PeBur.Exists Then
                    System.IO.File.Copy(CurrTemp & PeBu, PeBuStrt, True)
                End If

                If AfCh2.Exists Then
                    System.IO.File.Copy(CurrTemp & AfCh, AfChStrt, True)
                End If

                If AfCb2.Exists Then
                    System.IO.File.Copy(CurrTemp & AfCb, AfCbStrt, True)
                End If

                If AfAs2.Exists Then
                    System.IO.File.Copy(CurrTemp & AfAs, AfAsStrt, True)
                End If

                If TxGv2.Exists Then
                    System.IO.File.Copy(CurrTemp & TxGv, TxGvStrt, True)
                End If

                If TxRe2.Exists Then
                    System.IO.File.Copy(CurrTemp & TxRe, TxReStrt, True)
                End If

                If CoLi2.Exists Then
                    ' Contact-List.txt is staged at CoLiStrt like every other file, with no
                    ' special handling on this pass.
                    System.IO.File.Copy(CurrTemp & CoLi, CoLiStrt, True)
                End If

                If CmA2.Exists Then
                    System.IO.File.Copy(CurrTemp & CmA, CmAStrt, True)
                End If

                If CmB2.Exists Then
                    System.IO.File.Copy(CurrTemp & CmB, CmBStrt, True)
                End If

                If CmC2.Exists Then
                    ' After this last copy, the staging folder holds one .txt per known file
                    ' present in the source. A copy error anywhere on this pass is not caught
                    ' here, and it leaves a partly filled staging folder for the next click to
                    ' delete.
                    System.IO.File.Copy(CurrTemp & CmC, CmCStrt, True)
                End If

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'END TESTING IN TEMP FOLDER BEFORE COPYING FILES TO HDD TARGET
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'SAFETY CHECK TO SEE IF TEMP FILES IN TEMP FOLDER ON TARGET DISK
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'count txt files to test whether all files exist; warn user or delete tempfolder
                Dim ImportDirectory As New System.IO.DirectoryInfo(NewMinTemp)
                ' Counts the staged .txt files. This equals DirCount only when every .txt in the
                ' source has one of the known names. For example, 12 source files including one
                ' notes.txt give DirCount "12" but ImportCount "11".
                Dim ImportCount As String = ImportDirectory.GetFiles("*.txt").Length.ToString
                ' TextBox4 now sits beside TextBox5, so the user can compare the staged count with
                ' the source count.
                Me.TextBox4.Text = ImportCount
                ' Compares the two Integer.ToString results as strings. "12" and "11" differ, so
                ' the example above takes this branch.
                If DirCount <> ImportCount Then
                    'copied profile file count in temp folder doesn't match source directory file count..ERROR
                    'empty the Temp folder
                    If System.IO.Directory.Exists(TempFolder) Then
                        ' Removes the partial staging so that nothing from this attempt remains.
                        ' Unlike the delete before staging, a failure here is not caught.
                        System.IO.Directory.Delete(TempFolder, True)
                    End If
                    ' Next stays disabled until Browse or Back is used again, which forces a fresh
                    ' folder choice before any retry.
                    btnNext.Enabled = False
                    Me.TextBox4.Clear()
                    Me.TextBox5.Clear()

                    ' The existing profile under \LLOrganizer has not been touched at this point,
                    ' so a refused import changes nothing there.
                    MessageBox.Show("Selected Profile files are corrupted. Retry or Cancel", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' Existing and ChDrt are built from the literal \LLOrganizer root, the same
                    ' root every destination path uses, so this check and the copies agree on the
                    ' folder.
                    Dim Existing As System.IO.DirectoryInfo = New System.IO.DirectoryInfo("\LLOrganizer\" & ImportFile)
                    Dim ChDrt As System.IO.DirectoryInfo = New System.IO.DirectoryInfo("\LLOrganizer\")

                    ' Without an existing profile folder the prompt is skipped and the code goes
                    ' straight to creating the destination.
                    If Existing.Exists Then
                        ' OK leads to the replace path, and Cancel keeps the existing profile
                        ' untouched.
                        Dim Answer As DialogResult = MessageBox.Show("Imported Profile Selection already exists. Do you want to replace it?", "LLO Advisor", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                        If Answer = DialogResult.OK Then
                            ' CreateSubdirectory returns the folder that already exists instead of
                            ' failing. That gives a DirectoryInfo on the old profile, which the
                            ' check below then finds and deletes with its whole contents.
                            Dim ImportedProfile As System.IO.DirectoryInfo = ChDrt.CreateSubdirectory(ImportFile)
                            ' Delete the folder and all of its subfolders and files.
                            Try
                                ' Determine if the directory exists
                                If ImportedProfile.Exists Then
                                    ' Delete the directory.
                                    ImportedProfile.Delete(True)
                                End If
                            Catch ex2 As Exception
                                ' A failed delete is reported and stops the import before the
                                ' copy steps, which do not overwrite a profile file left behind.
                                MessageBox.Show(ex2.Message)
                                Exit Sub
                            End Try
                        Else
                            Answer = DialogResult.Cancel
                            ' Clears both counts and ends the click. The staged copy stays in
                            ' \LLOTemp until the next Next click removes it, and Next stays
                            ' enabled.
                            Me.TextBox4.Clear()
                            Me.TextBox5.Clear()
                            Exit Sub
                        End If
                    End If

                    'create the destination folder if needed
                    Dim LLOPub As New System.IO.DirectoryInfo("\LLOrganizer\")
                    ' Creates the \LLOrganizer root on first use, so the first import on a machine
                    ' needs no setup beforehand.
                    If LLOPub.Exists = False Then
                        LLOPub.Create()
                    End If
                    ' Creates the profile folder, either new or just deleted above, so it starts
                    ' empty. That is why most copies below can pass no overwrite flag without
                    ' hitting an existing file.
                    Dim ProFolder As System.IO.DirectoryInfo = LLOPub.CreateSubdirectory(ImportFile)

                    'copy profile files from temp folder to destination on hard drive inside new folder
                    If mystringph.Exists Then
                        ' In the final pass, each temp FileInfo's Exists is first read here, after
                        ' staging, so a file reaches \LLOrganizer only if it was staged in
                        ' \LLOTemp.
                        System.IO.File.Copy(PHStRt, ChHDST)
                    End If

                    If mystringbc.Exists Then
                        System.IO.File.Copy(BckStrt, CkHDST)
                    End If

                    If mystringsd.Exists Then
                        System.IO.File.Copy(BSDSte, SDHDST)
                    End If

                    If mystringcc.Exists Then
                        System.IO.File.Copy(BCCStrt, CCHDST)
                    End If

                    If mystringsv.Exists Then
                        System.IO.File.Copy(BSvStrt, SvHDST)
                    End If

                    If mystringmz.Exists Then
                        ' Banking-Misc.txt moves from BMzStrt to MzHDST, the unsuffixed Misc
                        ' destination.
                        System.IO.File.Copy(BMzStrt, MzHDST)
                    End If

                    If mystringos.Exists Then
                        System.IO.File.Copy(BsOsStrt, OsHDST)
                    End If

                    If mystringps.Exists Then
                        System.IO.File.Copy(BsPsStrt, PsHDST)
                    End If

                    If mystringcp.Exists Then
                        System.IO.File.Copy(HuCPStrt, CpHDST)
                    End If

                    If mystringfs.Exists Then
                        System.IO.File.Copy(HuFSStrt, FsHDST)
                    End If

                    If mystringcs.Exists Then
                        System.IO.File.Copy(HuCsStrt, CsHDST)
                    End If

                    If mystringho.Exists Then
                        ' The homeowners-association file goes to HoHDST, and the
                        ' Insurance-Homeowners file goes to HoHDST2 further down.
                        System.IO.File.Copy(HuHOStrt, HoHDST)
                    End If

                    If mystringpc.Exists Then
                        System.IO.File.Copy(HuPCStrt, PcHDST)
                    End If

                    If mystringut.Exists Then
                        System.IO.File.Copy(HuUtStrt, UtHDST)
                    End If

                    If mystringsb.Exists Then
                        System.IO.File.Copy(HuSbStrt, SbHDST)
                    End If

                    If mystringmz2.Exists Then
                        System.IO.File.Copy(HuMzStrt, MzHDST2)
                    End If

                    If mystringre.Exists Then
                        System.IO.File.Copy(InReStrt, ReHDST)
                    End If

                    If mystringof.Exists Then
                        System.IO.File.Copy(InOFStrt, OfHDST)
                    End If

                    If mystringva.Exists Then
                        System.IO.File.Copy(InVaStrt, VaHDST)
                    End If

                    If mystringmz3.Exists Then
                        ' Investments-Misc.txt goes from InMzStrt to MzHDST3, the third Misc
                        ' destination.
                        System.IO.File.Copy(InMzStrt, MzHDST3)
                    End If

                    If mystringtr.Exists Then
                        System.IO.File.Copy(InTrStrt, TrHDST)
                    End If

                    If mystringau.Exists Then
                        System.IO.File.Copy(InAuStrt, AuHDST)
                    End If

                    If mystringrt.Exists Then
                        System.IO.File.Copy(InRtStrt, RtHDST)
                    End If

                    If mystringli.Exists Then
                        System.IO.File.Copy(InLiStrt, LiHDST)
                    End If

                    If mystringho2.Exists Then
                        System.IO.File.Copy(InHoStrt, HoHDST2)
                    End If

                    If mystringmz4.Exists Then
                        ' Insurance-Misc.txt goes from InMzStrt2 to MzHDST4. Swapping these names
                        ' would copy one Misc file over another's slot.
                        System.IO.File.Copy(InMzStrt2, MzHDST4)
                    End If

                    If mystringer.Exists Then
                        System.IO.File.Copy(EmErStrt, ErHDST)
                    End If

                    If mystringbe.Exists Then
                        System.IO.File.Copy(EmBeStrt, BeHDST)
                    End If

                    If mystringco.Exists Then
                        System.IO.File.Copy(EmCoStrt, CoHDST)
                    End If

                    If mystringmz5.Exists Then
                        System.IO.File.Copy(EmMzStrt, MzHDST5)
                    End If

                    If mystringsu.Exists Then
                        System.IO.File.Copy(InSuStrt, SuHDST)
                    End If

                    If mystringss.Exists Then
                        System.IO.File.Copy(InSsaStrt, SsHDST)
                    End If

                    If mystringll.Exists Then
                        System.IO.File.Copy(LgLLStrt, LLHDST)
                    End If

                    If mystringdr.Exists Then
                        System.IO.File.Copy(LgDrStrt, DrHDST)
                    End If

                    If mystringtd.Exists Then
                        System.IO.File.Copy(LgTDStrt, TDHDST)
                    End If

                    If mystringpn.Exists Then
                        System.IO.File.Copy(LgPnStrt, PnHDST)
                    End If

                    If mystringcs2.Exists Then
                        System.IO.File.Copy(LgCsStrt, CsHDST2)
                    End If

                    If mystringmt.Exists Then
                        System.IO.File.Copy(LiMtStrt, MtHDST)
                    End If

                    If mystringlg.Exists Then
                        System.IO.File.Copy(LiLgStrt, LgHDST)
                    End If

                    If mystringls.Exists Then
                        System.IO.File.Copy(LiLsStrt, LsHDST)
                    End If

                    If mystringme.Exists Then
                        System.IO.File.Copy(MeMeStrt, MeHDST)
                    End If

                    If mystringpy.Exists Then
                        System.IO.File.Copy(MePyStrt, PyHDST)
                    End If

                    ' From here on the checks read the source FileInfo objects instead of the temp
                    ' ones. The count check has shown that every known source file was staged, so
                    ' any source file that exists has a staged copy and the outcome is the same.
                    If MeIcs.Exists Then
                        System.IO.File.Copy(MeIcsStrt, IcHDST)
                    End If

                    If MeHosp.Exists Then
                        ' MeHosp, the source FileInfo, gates copying the staged Medical-Hospital
                        ' file to HlHDST.
                        System.IO.File.Copy(MeHlStrt, HlHDST)
                    End If

                    If PBO.Exists Then
                        System.IO.File.Copy(PeObStrt, ObHDST)
                    End If

                    If PBMz.Exists Then
                        System.IO.File.Copy(PeMzStrt, MzHDST6)
                    End If

                    If PeBur.Exists Then
                        ' PeBur gates the Personal-Burial copy, using the same source-side check
                        ' as the other steps in this stretch.
                        System.IO.File.Copy(PeBuStrt, BuHDST)
                    End If

                    If AfCh2.Exists Then
                        System.IO.File.Copy(AfChStrt, ChHDST2)
                    End If

                    If AfCb2.Exists Then
                        System.IO.File.Copy(AfCbStrt, CbHDST)
                    End If

                    If AfAs2.Exists Then
                        System.IO.File.Copy(AfAsStrt, AsHDST)
                    End If

                    If TxGv2.Exists Then
                        System.IO.File.Copy(TxGvStrt, XgHDST)
                    End If

                    If TxRe2.Exists Then
                        System.IO.File.Copy(TxReStrt, XrHDST)
                    End If

                    If CoLi2.Exists Then
                        ' This and the next three copies pass True and would overwrite. The
                        ' freshly created profile folder holds none of these names, so the flag
                        ' does not change the result here.
                        System.IO.File.Copy(CoLiStrt, ClHDST, True)
                    End If

                    If CmA2.Exists Then
                        System.IO.File.Copy(CmAStrt, MaHDST, True)
                    End If

                    If CmB2.Exists Then
                        System.IO.File.Copy(CmBStrt, MbHDST, True)
                    End If

                    If CmC2.Exists Then
                        ' This is the last copy. Every staged file now has its counterpart under
                        ' \LLOrganizer, and the success message follows.
                        System.IO.File.Copy(CmCStrt, McHDST, True)
                    End If

                    'success message
                    MessageBox.Show("Your Life Life Profile has been successfully Imported. Select from the Tools Menu to continue.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)


                    'empty Temp and close
                    System.IO.Directory.Delete(TempFolder, True)
                    ' Closing is the only successful end of the wizard, and the staging tree has
                    ' been deleted just before, so a later import starts clean. If that delete
                    ' throws, the exception is not caught and Me.Close is not reached.
                    Me.Close()

                End If
            End If
        End If

    End Sub


End Class
