''' <summary>The export and import wizards, opened from the main window's toolbar.</summary>
Public Class ExportImportTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, and Fixture.Open deletes the program's folders
    ''' and clears ShareClass first, so every test starts from empty folders with no active profile.
    ''' </summary>
    Private ReadOnly Main As MainMenu = Fixture.Open()
    ''' <summary>
    ''' These three names become three .txt files, which is why the import test expects the count "3
    ''' of 3".
    ''' </summary>
    Private ReadOnly Forms As String() = {"Header", "Banking-Checking", "Legal-Pending"}

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
    End Sub

    ''' <summary>An exported profile: a folder at the root holding the forms.</summary>
    Private Sub Exported(ByVal name As String, ParamArray files As String())
        ' Exported profiles sit at the root, the folder that the "/" drive leads to. Their text,
        ' "Exported X", differs from Fixture.Profile's "Text of X for name", so an assertion can
        ' tell which copy ended up where.
        Directory.CreateDirectory("/" & name)
        For Each form In files
            File.WriteAllText("/" & name & "/" & form & ".txt", "Exported " & form)
        Next
    End Sub

    ''' <summary>Picks a folder as Browse does and clicks Next.</summary>
    Private Function Import(ByVal folder As String) As Action(Of Form)
        ' Setting TextBox1 directly skips Browse's folder picker, so btnNext has to be enabled
        ' here the way Browse would enable it.
        Return Sub(f)
                   Dim wizard = DirectCast(f, ImportWiz)
                   wizard.TextBox1.Text = folder
                   wizard.btnNext.Enabled = True
                   wizard.btnNext.PerformClick()
               End Sub
    End Function

    ''' <summary>Exports Smith to the root folder as its drive, looks at the wizard, then Finish.</summary>
    Private Sub ExportSmith(ByVal done As Action(Of ExportWiZ))
        ' The step runs once ExportWiZ is on top. Smith is chosen, Next moves on, and the "/"
        ' drive is picked; on this machine the Drive stub's Path for the root stays "/".
        Dim d As New Dialogs()
        d.Answer("ExportWiZ", Sub(f)
                                  Dim wizard = DirectCast(f, ExportWiZ)
                                  wizard.ListBox1.SelectedItem = "Smith"
                                  wizard.btnNext.PerformClick()
                                  wizard.ListBox2.SelectedItem = "/"
                                  ' done runs after the drive is picked and before Finish, so
                                  ' callers see the wizard as the drive choice left it.
                                  done(wizard)
                                  wizard.btnFinish.PerformClick()
                              End Sub).Run(AddressOf Main.btnTbExp.PerformClick)
    End Sub

    <Fact>
    Public Sub ExportCopiesTheFormsToTheChosenDriveAndRemovesTheLocalProfile()
        Fixture.Profile("Smith", Forms)
        Dim drives As New List(Of String)
        ' This starts True, so the final assertion only passes if done actually read a disabled
        ' ListBox2.
        Dim chooseAgain As Boolean = True
        ExportSmith(Sub(wizard)
                        drives.AddRange(wizard.ListBox2.Items.Cast(Of String)())
                        chooseAgain = wizard.ListBox2.Enabled
                    End Sub)

        ' "/" comes from the Scripting stub, which lists DriveInfo's drives.
        Assert.Contains("/", drives)
        For Each form In Forms
            Assert.Equal("Text of " & form & " for Smith", File.ReadAllText("/Smith/" & form & ".txt"))
        Next
        ' With every file copied, export deletes the local profile folder.
        Assert.False(Directory.Exists("/LLOrganizer/Smith"))
        ' The profile has left this computer, so no other drive can be chosen for it.
        Assert.False(chooseAgain)
    End Sub

    <Fact>
    Public Sub ExportKeepsTheLocalProfileWhenItHoldsAFileThatIsNotCopied()
        ' Notes is not one of the forms the program knows, so export leaves it behind.
        Fixture.Profile("Smith", "Header", "Notes")
        ExportSmith(Sub(wizard)
                    End Sub)

        Assert.Equal("Text of Header for Smith", File.ReadAllText("/Smith/Header.txt"))
        Assert.False(File.Exists("/Smith/Notes.txt"))
        ' Because Notes was not copied, the local profile folder stays.
        Assert.Equal("Text of Notes for Smith", File.ReadAllText("/LLOrganizer/Smith/Notes.txt"))
    End Sub

    <Fact>
    Public Sub ImportBringsTheProfileBackWithItsFormsAndCountsThem()
        Exported("Smith", Forms)
        ' The informer is a different window from the wizard, so the wizard is captured in the
        ' first step for the second step to read.
        Dim wizard As ImportWiz = Nothing
        Dim counted As String = Nothing
        Dim d As New Dialogs()
        d.Answer("ImportWiz", Sub(f)
                                  wizard = DirectCast(f, ImportWiz)
                                  Import("/Smith")(f)
                              End Sub) _
         .Answer("LLO Informer", Sub(f)
                                     ' The text boxes are read while the informer is still open,
                                     ' before OK closes it.
                                     counted = wizard.TextBox4.Text & " of " & wizard.TextBox5.Text
                                     Dialogs.ButtonOf(f, "OK").PerformClick()
                                 End Sub).Run(AddressOf Main.btnTbImp.PerformClick)

        Assert.Equal("3 of 3", counted)
        For Each form In Forms
            Assert.Equal("Exported " & form, File.ReadAllText("/LLOrganizer/Smith/" & form & ".txt"))
        Next
        ' LLOTemp is import's staging folder and must be gone once the import ends.
        Assert.False(Directory.Exists("/LLOTemp"))
        ' Under Mono, a wizard left undisposed ends the program when it is finalized later.
        Assert.True(wizard.IsDisposed)
    End Sub

    <Fact>
    Public Sub ImportRefusesANameWithADigitOrOverTwentyLetters()
        Exported("Smith2", Forms)
        Exported("Abcdefghijklmnopqrstu", Forms)
        Dim d As New Dialogs()
        ' Seen lines up with the queued steps: entry 0 is the wizard, 1 the digit message, 2 the
        ' wizard again and 3 the length message. "Abcdefghijklmnopqrstu" has 21 letters.
        d.Answer("ImportWiz", Import("/Smith2")).Click("LLO Informer") _
         .Answer("ImportWiz", Import("/Abcdefghijklmnopqrstu")).Click("LLO Informer") _
         .Click("ImportWiz", "Cancel").Run(AddressOf Main.btnTbImp.PerformClick)

        Assert.Contains("invalid digit or character", d.Seen(1))
        Assert.Contains("Exceeds Maximum Length", d.Seen(3))
        Assert.False(Directory.Exists("/LLOrganizer/Smith2"))
        Assert.False(Directory.Exists("/LLOrganizer/Abcdefghijklmnopqrstu"))
    End Sub

    <Fact>
    Public Sub ImportRefusesAFolderWithAFormItDoesNotKnow()
        Exported("Jones", "Header", "Notes")
        Dim d As New Dialogs()
        ' Notes is not a known form, so the folder is reported as corrupted and nothing is staged
        ' or kept.
        d.Answer("ImportWiz", Import("/Jones")).Click("LLO Informer") _
         .Click("ImportWiz", "Cancel").Run(AddressOf Main.btnTbImp.PerformClick)

        Assert.Contains("corrupted", d.Seen(1))
        Assert.False(Directory.Exists("/LLOrganizer/Jones"))
        Assert.False(Directory.Exists("/LLOTemp"))
    End Sub

    <Fact>
    Public Sub ImportAsksBeforeReplacingAProfileAndKeepsItOnCancel()
        Fixture.Profile("Smith", "Taxes-Gov")
        Exported("Smith", Forms)
        Dim d As New Dialogs()
        ' Cancelling at LLO Advisor leaves the existing profile with only Taxes-Gov.
        d.Answer("ImportWiz", Import("/Smith")).Click("LLO Advisor", "Cancel") _
         .Click("ImportWiz", "Cancel").Run(AddressOf Main.btnTbImp.PerformClick)
        Assert.True(File.Exists("/LLOrganizer/Smith/Taxes-Gov.txt"))
        Assert.False(File.Exists("/LLOrganizer/Smith/Header.txt"))

        Dim replaced As New Dialogs()
        ' Choosing OK replaces the whole folder rather than merging into it, so Taxes-Gov is gone
        ' afterwards.
        replaced.Answer("ImportWiz", Import("/Smith")).Click("LLO Advisor", "OK").Click("LLO Informer") _
         .Run(AddressOf Main.btnTbImp.PerformClick)
        Assert.False(File.Exists("/LLOrganizer/Smith/Taxes-Gov.txt"))
        Assert.Equal("Exported Header", File.ReadAllText("/LLOrganizer/Smith/Header.txt"))
    End Sub
End Class
