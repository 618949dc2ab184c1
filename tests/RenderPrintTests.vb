''' <summary>Rendering a profile into one report, saving and closing it, and printing.</summary>
Public Class RenderPrintTests
    Implements IDisposable

    Private ReadOnly Main As MainMenu = Fixture.Open()

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
    End Sub

    ''' <summary>Renders the active profile, answering the notice that it has been rendered.</summary>
    Private Sub Render()
        Dim d As New Dialogs()
        ' Rendering ends with an informer notice, and answering it lets this helper return with
        ' the report shown.
        d.Click("LLO Informer").Run(AddressOf Main.btnTbRend.PerformClick)
    End Sub

    Private Shared Function Lines(ByVal text As String) As String()
        ' Splitting on both CRLF and LF handles either line ending. StringSplitOptions.None keeps
        ' empty lines, so each report line keeps a fixed index.
        Return text.Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    Private Shared Function Unused(ByVal report As String) As String()
        ' A section with no saved file shows up as a line ending in " is Unused".
        Return Lines(report).Where(Function(l) l.EndsWith(" is Unused")).ToArray()
    End Function

    <Fact>
    Public Sub RenderShowsTitleDateAndTheSavedFormsInTheProgramsOrderThenTheUnusedSections()
        ' The fixture creates the forms in a different order from the one the report must use.
        Fixture.Profile("Smith", "Employment-Misc", "Header", "Household-Misc")
        Fixture.Activate(Main, "Smith")
        Render()

        Dim report = Lines(Main.ViewBox.Text)
        Assert.Equal("Life Line Organizer Render process - Dated:", report(1))
        ' Date.Parse throws if the third line is not a date, which fails the test.
        Date.Parse(report(2))
        ' The saved forms follow in the program's own order, with Header first, whatever order
        ' they were created in.
        Assert.Equal({"Text of Header for Smith", "Text of Household-Misc for Smith", "Text of Employment-Misc for Smith"}, report.Skip(3).Take(3))
        Assert.Equal(53, Unused(Main.ViewBox.Text).Length)
        Assert.Contains("LifeGuard Profile (Banking-Checking) is Unused", report)
    End Sub

    <Fact>
    Public Sub RenderingAgainListsEachMissingSectionOnceHeaderIncluded()
        Fixture.Profile("Smith", "Banking-Checking")
        Fixture.Activate(Main, "Smith")
        Render()
        ' Closing and rendering a second time checks that the unused list is rebuilt, not added
        ' to.
        Main.btnRenClose.PerformClick()
        Render()

        Dim missing = Unused(Main.ViewBox.Text)
        Assert.Equal(55, missing.Length)
        ' The distinct count must equal the full count, so no section is listed twice. Header is
        ' included because only Banking-Checking was saved.
        Assert.Equal(55, missing.Distinct().Count())
        Assert.Contains("LifeGuard Profile (Header) is Unused", missing)
    End Sub

    <Fact>
    Public Sub SaveRenderingWritesTheReportToTheChosenFile()
        Fixture.Profile("Smith", "Header")
        Fixture.Activate(Main, "Smith")
        Render()
        Dim target As String = Path.Combine(Path.GetTempPath(), "RenderedSmith.txt")
        File.Delete(target)
        Dim d As New Dialogs()
        d.Answer("Rendered File Save As", Sub(f)
                                              ' The name box of the save dialog is found by its
                                              ' default text and replaced with the full target
                                              ' path.
                                              f.Controls.OfType(Of ComboBox)().Single(Function(c) c.Text = "RenderedFile.txt").Text = target
                                              Dialogs.ButtonOf(f, "Save").PerformClick()
                                          End Sub).Run(AddressOf Main.btnTbRenSave.PerformClick)

        Assert.Equal(Main.ViewBox.Text, File.ReadAllText(target))
    End Sub

    <Fact>
    Public Sub CloseRenderingBringsTheMainWindowBackAndRemovesTheRenderFolder()
        Fixture.Profile("Smith", "Header")
        Fixture.Activate(Main, "Smith")
        Render()
        ' The folder is created here so the test can check that closing the rendering removes the
        ' whole /LgProfiles tree.
        Directory.CreateDirectory("/LgProfiles/Smith")

        Main.btnRenClose.PerformClick()

        Assert.False(Main.ViewBox.Visible)
        Assert.True(Main.btnTbRend.Enabled)
        Assert.True(Main.muTools.Enabled)
        Assert.False(Directory.Exists("/LgProfiles"))
    End Sub

    ''' <summary>
    ''' Prints through the print dialog to the default printer, Debian's PDF printer, and returns
    ''' the text of each page of the PDF that it writes into ~/PDF.
    ''' </summary>
    Private Shared Function Printed(ByVal click As Action) As String()
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Files already in ~/PDF are recorded first, so that only a PDF written by this print
        ' counts.
        Dim before As String() = If(Directory.Exists(folder), Directory.GetFiles(folder), New String() {})
        Dim d As New Dialogs()
        d.Click("Print").Run(click)
        ' Polls 120 times at 500 ms, about a minute. When a new PDF appears, it waits one more
        ' second for the file to be finished before reading it.
        For wait = 1 To 120
            Dim pdf = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault(), Nothing)
            If pdf IsNot Nothing Then
                Threading.Thread.Sleep(1000)
                ' With "-" as the output, pdftotext writes the text to standard output, and pages
                ' end with a form feed (character 12).
                Dim text = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim pages = text.StandardOutput.ReadToEnd().Split(ChrW(12))
                text.WaitForExit()
                ' A form feed comes after every page, so the last piece after splitting is
                ' dropped. For example, 2 pages split into 3 pieces, and 2 are kept.
                Return pages.Take(pages.Length - 1).ToArray()
            End If
            Threading.Thread.Sleep(500)
        Next
        Throw New TimeoutException("Nothing was printed to " & folder)
    End Function

    Private Shared Function Characters(ByVal text As String) As String
        ' Whitespace is removed because wrapping and page breaks in the PDF change spacing and
        ' line breaks. Every other character must still match.
        Return New String(text.Where(Function(c) Not Char.IsWhiteSpace(c)).ToArray())
    End Function

    <Fact>
    Public Sub PrintGivesAllOfAFormsTextPageByPage()
        Fixture.Profile("Smith")
        ' 150 separate lines are written so that the text is sure to run past one page.
        File.WriteAllLines("/LLOrganizer/Smith/Banking-Checking.txt", Enumerable.Range(1, 150).Select(Function(i) "Account line " & i))
        Fixture.Activate(Main, "Smith")
        Dim opened As New Dialogs()
        opened.Click("Last Update").Run(AddressOf Main.muBnkChck.PerformClick)

        Dim pages = Printed(AddressOf Main.btnTbPnt.PerformClick)

        Assert.True(pages.Length > 1)
        Assert.StartsWith("Account line 1 ", pages(0).Replace(vbLf, " "))
        Assert.Equal(Characters(Main.ViewBox.Text), Characters(String.Join("", pages)))
    End Sub

    <Fact>
    Public Sub PageSplitInsideALongParagraphKeepsEveryCharacter()
        Fixture.Profile("Smith")
        ' 2500 words joined by spaces with no line break make one paragraph, so a page break has
        ' to fall inside it.
        File.WriteAllText("/LLOrganizer/Smith/Banking-Checking.txt", String.Join(" ", Enumerable.Range(1, 2500).Select(Function(i) "word" & i)))
        Fixture.Activate(Main, "Smith")
        Dim opened As New Dialogs()
        opened.Click("Last Update").Run(AddressOf Main.muBnkChck.PerformClick)

        Dim pages = Printed(AddressOf Main.muPrint.PerformClick)

        Assert.True(pages.Length > 1)
        Assert.Equal(Characters(Main.ViewBox.Text), Characters(String.Join("", pages)))
    End Sub
End Class
