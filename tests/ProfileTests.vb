''' <summary>Profiles and their Life Guard forms, through the main window's menus and buttons.</summary>
Public Class ProfileTests
    Implements IDisposable

    Private ReadOnly Main As MainMenu = Fixture.Open()

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
    End Sub

    <Fact>
    Public Sub MainShowsTheMainWindow()
        Dim shown As String = Nothing
        ' The timer fires once the message loop of MainMenu.Main is running on this thread. It
        ' reads the title and visibility of the newest main window, then closes that window.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   ' Last is used because the window this test class opened may
                                   ' also be in OpenForms.
                                   Dim window = Application.OpenForms.OfType(Of MainMenu)().Last()
                                   shown = window.Text & " " & window.Visible
                                   window.Close()
                               End Sub
        timer.Start()
        MainMenu.Main()
        Assert.Equal("Life Line Organizer True", shown)
    End Sub

    <Fact>
    Public Sub NewProfileAsksAgainForAnEmptyNameThenCreatesItsFolderAndShowsIt()
        Dim asked As String = Nothing
        Dim d As New Dialogs()
        ' Dialogs are answered in the order they appear. The name prompt is first accepted as it
        ' stands, which brings up a message. The prompt then comes back and is given a name, and a
        ' last message is dismissed.
        d.Click("PConUtil1").Click("LGMessage") _
         .Answer("PConUtil1", Sub(f)
                                  Dim util = DirectCast(f, PConUtil1)
                                  ' asked holds the text in the name box when the prompt is shown
                                  ' the second time, and it must be the request to enter a name.
                                  asked = util.UnPiBox.Text
                                  util.UnPiBox.Text = "Smith"
                                  util.btnOk.PerformClick()
                              End Sub) _
         .Click("LGMessage")
        d.Run(AddressOf Main.muNew.PerformClick)

        Assert.Equal("Please Enter Your UnPI", asked)
        ' The new profile is kept as a folder under /LLOrganizer named after the entered name.
        Assert.True(Directory.Exists("/LLOrganizer/Smith"))
        Assert.Equal("Smith", Main.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SavedFormIsWrittenToTheProfileAndReopensWithItsTextAfterTheLastUpdate()
        Fixture.Profile("Smith")
        Fixture.Activate(Main, "Smith")
        Main.muBnkChck.PerformClick()
        ' No saved file exists yet, so the view box must already name the form before anything is
        ' typed.
        Assert.Contains("Banking-Checking", Main.ViewBox.Text)

        Main.ViewBox.Text &= "Acct 12345"
        Dim saved As New Dialogs()
        ' Saving goes through a SaveFile dialog and writes the text to a file named after the
        ' form, in the profile's folder.
        saved.Click("SaveFile").Run(AddressOf Main.btnTbSv.PerformClick)
        Assert.Contains("Acct 12345", File.ReadAllText("/LLOrganizer/Smith/Banking-Checking.txt"))

        ' Close saves once more, then the LG Tools menu lists the saved form.
        Main.ViewBox.Text &= " closed"
        Dim closed As New Dialogs()
        ' The close button saves again through the same SaveFile dialog, so the text added above
        ' must reach the file.
        closed.Click("SaveFile").Run(AddressOf Main.btnLgClose.PerformClick)
        Assert.False(Main.ViewBox.Visible)
        Main.muTools.PerformSelect()

        Dim reopened As New Dialogs()
        ' A saved file now exists, so opening the form brings up a Last Update dialog. Accepting
        ' it loads the file, which includes the words added before closing.
        reopened.Click("Last Update").Run(AddressOf Main.muBnkChck.PerformClick)
        Assert.Contains("Acct 12345 closed", Main.ViewBox.Text)
    End Sub

    <Fact>
    Public Sub ASavedFormOpenedAndSavedUnchangedKeepsItsFileAsItWas()
        ' The fixture gives this form a saved file, and the final assertion expects that file's
        ' text to be unchanged.
        Fixture.Profile("Smith", "Banking-Checking")
        Fixture.Activate(Main, "Smith")
        Dim d As New Dialogs()
        d.Click("Last Update").Run(AddressOf Main.muBnkChck.PerformClick)
        d.Click("SaveFile").Run(AddressOf Main.btnTbSv.PerformClick)

        ' An exact match shows that saving without edits wrote back only the file's own text, with
        ' nothing added.
        Assert.Equal("Text of Banking-Checking for Smith", File.ReadAllText("/LLOrganizer/Smith/Banking-Checking.txt"))
    End Sub

    <Fact>
    Public Sub AListedFormWhoseFileIsGoneShowsTheFileErrorAndOpensNothing()
        Fixture.Profile("Smith", "Banking-Checking")
        Fixture.Activate(Main, "Smith")
        File.Delete("/LLOrganizer/Smith/Banking-Checking.txt")
        Dim d As New Dialogs()
        ' The file is deleted after the profile is activated, so the menu may still list the form
        ' when it is opened.
        d.Click("").Run(AddressOf Main.muBnkChck.PerformClick)

        ' d.Seen(0) is the first message shown, and it must name the missing file.
        Assert.Contains("Banking-Checking.txt", d.Seen(0))
        Assert.False(Main.ViewBox.Visible)
        ' Even though the open failed, LG Tools is still enabled, so the user can pick another
        ' form.
        Assert.True(Main.muTools.Enabled)
    End Sub

    <Fact>
    Public Sub BeforeAnyProfileLGToolsAsksForOneAndAFormPickedIsOnlyReportedNotFound()
        Dim d As New Dialogs()
        ' With no profile active, selecting LG Tools shows a message asking for one. Picking
        ' Header afterwards only brings an informer notice.
        d.Click("LifeLine Informer").Run(AddressOf Main.muTools.PerformSelect)
        d.Click("LLO Informer").Run(AddressOf Main.muHeader.PerformClick)

        Assert.Contains("Please Select or Create", d.Seen(0))
        ' No form was opened, so neither the close button nor delete becomes usable.
        Assert.False(Main.btnLgClose.Visible)
        Assert.False(Main.btnTbDel.Enabled)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSavedFormAndClosesIt()
        Fixture.Profile("Smith", "Banking-Checking")
        Fixture.Activate(Main, "Smith")
        Dim opened As New Dialogs()
        opened.Click("Last Update").Run(AddressOf Main.muBnkChck.PerformClick)

        ' No dialog is queued here, so the delete has to finish without any question being
        ' answered.
        Main.btnTbDel.PerformClick()

        Assert.False(File.Exists("/LLOrganizer/Smith/Banking-Checking.txt"))
        Assert.False(Main.ViewBox.Visible)
        Assert.True(Main.muTools.Enabled)
    End Sub

    <Fact>
    Public Sub OpenExistingMakesThePickedProfileActiveAndCancelKeepsTheActiveOne()
        Fixture.Profile("Smith")
        Fixture.Profile("Jones")
        Fixture.Activate(Main, "Smith")
        Dim d As New Dialogs()
        ' Cancelling the picker leaves the already active profile in place.
        d.Click("ExistingPS", "Cancel").Run(AddressOf Main.muOpenExtn.PerformClick)
        Assert.Equal("Smith", Main.TextBox1.Text)

        d.Answer("ExistingPS", Sub(f)
                                   Dim existing = DirectCast(f, ExistingPS)
                                   existing.ListBox1.SelectedItem = "Jones"
                                   existing.btnOk.PerformClick()
                               End Sub).Run(AddressOf Main.muOpenExtn.PerformClick)
        Assert.Equal("Jones", Main.TextBox1.Text)
        ' The picked name is also stored in ShareClass.SharedValue, not only in the main window's
        ' text box.
        Assert.Equal("Jones", ShareClass.SharedValue)
    End Sub

    <Fact>
    Public Sub DeleteProfileWizardRemovesTheConfirmedProfileOnly()
        Fixture.Profile("Smith", "Header")
        Fixture.Profile("Jones", "Header")
        ' pick selects the second profile and confirms the wizard. It is used for both rounds
        ' below.
        Dim pick = Sub(f As Form)
                       Dim wizard = DirectCast(f, DelProWiz)
                       wizard.ListBox1.SelectedItem = "Jones"
                       wizard.btnOk.PerformClick()
                   End Sub
        Dim d As New Dialogs()
        ' In the first round the profile is picked but the advisor's question is cancelled, so
        ' nothing is removed. The second round repeats the pick and answers OK.
        d.Answer("DelProWiz", pick).Click("LLO Advisor", "Cancel") _
         .Answer("DelProWiz", pick).Click("LLO Advisor", "OK")
        d.Run(AddressOf Main.muDelProWiZ.PerformClick)

        Assert.False(Directory.Exists("/LLOrganizer/Jones"))
        ' The other profile's saved form must still exist after the wizard.
        Assert.True(File.Exists("/LLOrganizer/Smith/Header.txt"))
    End Sub

    <Fact>
    Public Sub AboutNamesTheProgramItsMakerAndVersion()
        Dim shown As String = Nothing
        Dim d As New Dialogs()
        d.Answer("About", Sub(f)
                              Dim about = DirectCast(f, About)
                              ' The three labels are joined with spaces so they can be checked
                              ' with a single comparison.
                              shown = about.lblName.Text & " " & about.lblMaker.Text & " " & about.lblVersion.Text
                              about.btnOK.PerformClick()
                          End Sub).Run(AddressOf Main.muAbout.PerformClick)
        Assert.Equal("Life Line Organizer by Elnolix Com Version 1.0.0.0", shown)
    End Sub
End Class
