''' <summary>
''' Puts the folders that the program writes back to a known state, seeds profiles and opens the
''' main window as Main does.
''' </summary>
Friend Module Fixture
    Private ReadOnly Home As String = Directory.GetCurrentDirectory()

    Friend Function Open() As MainMenu
        Directory.SetCurrentDirectory(Home)
        For Each folder In {"/LLOrganizer", "/LgProfiles", "/LLOTemp", "/Smith", "/Jones", "/Smith2", "/Abcdefghijklmnopqrstu"}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        File.Delete("/ScratchFile.txt")
        ShareClass.SharedValue = Nothing
        ShareClass.LGForm = Nothing
        ShareClass.LGCheckMark = Nothing
        Dim main As New MainMenu()
        main.Show()
        Return main
    End Function

    ''' <summary>A profile folder under \LLOrganizer holding each named form with its own text.</summary>
    Friend Sub Profile(ByVal name As String, ParamArray forms As String())
        Directory.CreateDirectory("/LLOrganizer/" & name)
        For Each form In forms
            File.WriteAllText("/LLOrganizer/" & name & "/" & form & ".txt", "Text of " & form & " for " & name)
        Next
    End Sub

    ''' <summary>Makes a profile active, as Open Existing does, and lists its forms, as LG Tools does.</summary>
    Friend Sub Activate(ByVal main As MainMenu, ByVal name As String)
        ShareClass.SharedValue = name
        main.TextBox1.Text = name
        main.muTools.PerformSelect()
    End Sub
End Module
