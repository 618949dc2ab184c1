''' <summary>The Help menu's Table of Contents and LLO Web Site items.</summary>
Public Class HelpTests
    Implements IDisposable

    Private ReadOnly Main As MainMenu = Fixture.Open()
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "LLOProHelp")
    ''' <summary>
    ''' PATH is read once when the test class is built so that Dispose can put it back, because the
    ''' web-site test puts the recorder folder in front of it.
    ''' </summary>
    Private ReadOnly SearchPath As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", SearchPath)
        ' Clearing the viewer variable after each test stops a recorder set by one test from being
        ' launched by a later one.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        Main.Close()
    End Sub

    ''' <summary>A program that writes its arguments to a file, in place of a viewer or a browser.</summary>
    Private Function Recorder(ByVal name As String) As String
        Directory.CreateDirectory(Folder)
        Dim script As String = Path.Combine(Folder, name)
        ' Deleting the old .args file first means Recorded can only find output from this run.
        File.Delete(script & ".args")
        ' The script writes every argument it gets, on one line, to a file whose name is the
        ' script path plus ".args".
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & script & ".args""" & vbLf)
        ' The script needs the execute bit before it can be launched as a viewer or as the opener.
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Return script
    End Function

    Private Shared Function Recorded(ByVal script As String) As String
        ' The recorder runs on its own, so this polls 50 times at 200 ms, about ten seconds.
        ' Nothing means the script never wrote its arguments.
        For wait = 1 To 50
            If File.Exists(script & ".args") Then Return File.ReadAllText(script & ".args").Trim()
            Threading.Thread.Sleep(200)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TableOfContentsOpensTheHelpFileInTheViewer()
        Dim viewer As String = Recorder("viewer")
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)

        Main.muTOC.PerformClick()

        Dim opened As String = Recorded(viewer)
        Assert.Equal("/Program Files/Common Files/LLOHelp/LLOHelp.chm", opened)
        ' Checks that the first four bytes are "ITSF", the signature of a compiled help file, so
        ' the path points to a real help file on disk.
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(opened), 0, 4))
    End Sub

    <Fact>
    Public Sub LloWebSiteHandsTheMakersAddressToTheBrowser()
        Dim opener As String = Recorder("xdg-open")
        ' With the recorder folder first in PATH, the script named xdg-open is found before any
        ' system copy.
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & SearchPath)

        Main.muLLOWeb.PerformClick()

        Assert.Equal("http://www.elnolix.com", Recorded(opener))
    End Sub
End Class
