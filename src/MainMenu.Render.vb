' Builds one plain-text rendering of the selected profile when the render button is clicked, then
' shows it in ViewBox. The handler removes and recreates the \LgProfiles tree, makes a subfolder
' named by ShareClass.SharedValue, and writes a title and timestamp into Assembler.txt there. It
' then walks a fixed list of section files under \LLOrganizer\ for that profile, in order. A
' section file that exists is copied line by line onto the end of Assembler.txt; one that is
' absent adds an "is Unused" line to \ScratchFile.txt, and that scratch text goes after the last
' section. Finally the output is read back into ViewBox, the menu and toolbar are switched for
' viewing and printing, the scratch file is deleted, and so is the \LgProfiles tree when di1
' reports that it exists.
Imports System.IO
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole render in one pass on the form's UI thread, so the window does not respond
    ''' until every section has been copied and the result shown. Only the two Try blocks near the
    ''' top catch anything, and both stop the render with Exit Sub. An I/O exception in any later
    ''' block leaves the handler with the controls still in their pre-render state and Assembler.txt
    ''' holding only the sections copied so far.
    ''' </summary>
    Private Sub btnTbRend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTbRend.Click
        'This procedure creates a txt file under the C:\LgProfiles\(LifeProfile bound header is assigned) and then Reads the files,
        'containing the data and appends them To this same file
        Dim infoFile As New ShareClass
        Dim infoLine As String
        infoLine = infoFile.InfoText
        Dim BkSls As String
        ' BkSls comes from a second ShareClass instance. It is placed between the profile folder
        ' name and the file name in every source and output path built below, so each of those
        ' paths depends on its value as much as on Sharelltr.
        Dim ShareObject As New ShareClass
        BkSls = ShareObject.BkSlsh
        'to give us full control over the carriage returns
        'This region enclosed the processHeader entry which begins the .txt file that makes 
        'the AssemblerProfile.txt
        Dim Reader As System.IO.TextReader
        'We're going to get the value stored within ShareFile and use it to create a folder under LgProfiles 
        'which will represent this clients Profile
        Dim Sharedlltr As New ShareClass
        ' Sharelltr is the profile's folder name on both sides of the copy. It names the subfolder
        ' created under \LgProfiles\ and the folder read under \LLOrganizer\. For a value P, every
        ' source is \LLOrganizer\P, then BkSls, then the section file name, and the output is
        ' \LgProfiles\P, then BkSls, then Assembler.txt.
        Dim Sharelltr As String
        Sharelltr = Sharedlltr.SharedValue
        'Here we're running a check to see if the directory exists prior to deleting it. This we can do for now
        'because the user has already established that in looking at the new profile dialog window, that they wanted to overwrite
        'the Profile in question.
        Dim sTarget1 As String = "\LgProfiles\"
        ' Directory.Exists returns False instead of throwing when the folder is missing or cannot
        ' be checked. The Catch below therefore only sees failures from the recursive delete
        ' itself, for example a file inside the tree that another program holds open.
        Try
            If System.IO.Directory.Exists(sTarget1) Then
                ' The recursive delete takes the whole C:\LgProfiles tree, which holds the folder
                ' of every profile, not just the one being rendered. Every section below is
                ' written with AppendText, so this delete is what lets Assembler.txt start empty
                ' for this run. If the delete throws, the message is shown and the run stops
                ' before anything is appended to what the earlier Assembler.txt still holds.
                System.IO.Directory.Delete(sTarget1, True)
            End If
        Catch ex As System.Exception
            ' Exiting here happens before Assembler.txt or the scratch file is touched. A
            ' recursive delete can fail partway, so whatever part of the tree it had already
            ' removed stays removed, and nothing is rebuilt on this path.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        'Now we're going to check if the CProfiles folder exists before creating a subfolder under it that takes the name of Sharelltr
        Dim di1 As New System.IO.DirectoryInfo("\LgProfiles\")
        ' The Try above has just removed this folder, so at this point it is normally missing and
        ' Create runs. di1 is kept as a variable because the end of the handler uses the same
        ' object again to remove the whole tree.
        If di1.Exists = False Then
            'Create the new LgProfiles Lifeline Organizer directory under the "RootDirectory" created by the user
            di1.Create()
        End If
        Try
            ' CreateSubdirectory makes the folder that every later AppendText call writes
            ' Assembler.txt into. AppendText creates a missing file but not a missing folder, so
            ' without this step the first write below would throw. Any exception from this call,
            ' whatever its cause, is reported with the select-or-create message and ends the
            ' render.
            Dim di2 As System.IO.DirectoryInfo = di1.CreateSubdirectory(Sharelltr)
        Catch
            MessageBox.Show("Please Select or Create a Life Line Profile", "LifeLine Informer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On this path \LgProfiles\ has already been recreated empty, so it is left in place
            ' with no profile subfolder and no Assembler.txt.
            Exit Sub
        End Try
        'Below, instantiate the actual writer file which we'll eventually turn to ProfileFolderName+Assembler.txt
        Dim fi9 As System.IO.FileInfo = Nothing
        ' fi9 is the scratch file, not a section file, even though the section FileInfo names
        ' below also start with fi9. A FileInfo reads the disk only when a property is first
        ' queried, and fi9.Exists is first queried after every section has run. It therefore sees
        ' a scratch file created by any missing-section branch during this run.
        Dim scratchfilename As String = "\ScratchFile.txt"
        fi9 = New System.IO.FileInfo(scratchfilename)
        'Perform the actual gathering of files and rendering below. The picture below to help explain
        'C:\LgProfiles\LgSamplePrf\LLHeader.txt READ-APPEND this, then attack the subsequent directories to review LgProfiles 
        'subfolder data (ex: C:\LgProfiles\LgSampleProf*Medical-Insurance.txt)
        'This will yield an output file called AssemblerProfile.txt which will be opened in the
        '                        ---Other procedure---
        'The highest directory Is C:\LgProfiles\LgSampleProf\ to place the other files into. Take
        'the Shared Value (Sharelltr, the File Name Assignment) and use it to wrap the ProfileLetter to behind-the-scene directory

        Dim LifeLineHeader As String = "\LLOrganizer\" + Sharelltr + BkSls + "Header.txt"
        ' Each path and FileInfo pair below names one section file. Constructing a FileInfo
        ' touches nothing on disk, and each pair's Exists is first queried at the top of its own
        ' block. A file created or removed between here and that block is judged by its state at
        ' that later moment.
        Dim fi1 As New System.IO.FileInfo(LifeLineHeader)
        ' The pairs are declared in the order their blocks run, but the order of text in
        ' Assembler.txt comes from the order of the If blocks, not from these declarations. Moving
        ' a block moves its section in the output. Moving a declaration changes nothing, as long
        ' as it stays above its block.
        Dim LifeLineCheckingBanking As String = "\LLOrganizer\" + Sharelltr + BkSls + "Banking-Checking.txt"
        Dim fi2 As New System.IO.FileInfo(LifeLineCheckingBanking)
        Dim LifeLineSafetyDepBox As String = "\LLOrganizer\" + Sharelltr + BkSls + "Banking-SafetyDepBox.txt"
        Dim fi3 As New System.IO.FileInfo(LifeLineSafetyDepBox)
        Dim LifeLineCreditCard As String = "\LLOrganizer\" + Sharelltr + BkSls + "Banking-CreditCard.txt"
        Dim fi4 As New System.IO.FileInfo(LifeLineCreditCard)
        Dim LifeLineSavings As String = "\LLOrganizer\" + Sharelltr + BkSls + "Banking-Savings.txt"
        Dim fi5 As New System.IO.FileInfo(LifeLineSavings)
        Dim LifeLineMiscBanking As String = "\LLOrganizer\" + Sharelltr + BkSls + "Banking-Misc.txt"
        Dim fi6 As New System.IO.FileInfo(LifeLineMiscBanking)
        Dim LifeLineOwnerships As String = "\LLOrganizer\" + Sharelltr + BkSls + "Business-Ownerships.txt"
        ' fi20 and fi21 break the numbering, but their blocks sit right after the Banking-Misc
        ' block. Business text therefore lands between the banking and household text.
        Dim fi20 As New System.IO.FileInfo(LifeLineOwnerships)
        Dim LifeLinePartnerships As String = "\LLOrganizer\" + Sharelltr + BkSls + "Business-Partnerships.txt"
        Dim fi21 As New System.IO.FileInfo(LifeLinePartnerships)
        Dim LifeLineCellPhone As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-CellPhone.txt"
        Dim fi7 As New System.IO.FileInfo(LifeLineCellPhone)
        Dim LifeLineFireSafe As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-FireSafe.txt"
        Dim fi8 As New System.IO.FileInfo(LifeLineFireSafe)
        Dim LifeLineContracts As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-Contracts.txt"
        ' From here the local names continue as fi9 followed by letters. They are only variable
        ' names and carry no ordering meaning. Each one is paired with the path string declared
        ' just before it.
        Dim fi9a As New System.IO.FileInfo(LifeLineContracts)
        Dim LifeLineHoaHouse As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-HomeownersAssns.txt"
        Dim fi9b As New System.IO.FileInfo(LifeLineHoaHouse)
        Dim LifeLinePestControl As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-PestControl.txt"
        Dim fi9c As New System.IO.FileInfo(LifeLinePestControl)
        Dim LifeLineUtilities As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-Utilities.txt"
        Dim fi9d As New System.IO.FileInfo(LifeLineUtilities)
        Dim LifeLineSubscriptions As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-Subscriptions.txt"
        Dim fi9e As New System.IO.FileInfo(LifeLineSubscriptions)
        Dim LifeLineMiscHouse As String = "\LLOrganizer\" + Sharelltr + BkSls + "Household-Misc.txt"
        Dim fi9f As New System.IO.FileInfo(LifeLineMiscHouse)
        Dim LifeLineRealEstateInv As String = "\LLOrganizer\" + Sharelltr + BkSls + "Investments-RealEstate.txt"
        Dim fi9g As New System.IO.FileInfo(LifeLineRealEstateInv)
        Dim LifeLineFinancialInv As String = "\LLOrganizer\" + Sharelltr + BkSls + "Investments-Financial.txt"
        Dim fi9h As New System.IO.FileInfo(LifeLineFinancialInv)
        Dim LifeLineValuablesInv As String = "\LLOrganizer\" + Sharelltr + BkSls + "Investments-Valuables.txt"
        Dim fi9i As New System.IO.FileInfo(LifeLineValuablesInv)
        Dim LifeLineMiscInv As String = "\LLOrganizer\" + Sharelltr + BkSls + "Investments-Misc.txt"
        Dim fi9j As New System.IO.FileInfo(LifeLineMiscInv)
        Dim LifeLineTrustsInv As String = "\LLOrganizer\" + Sharelltr + BkSls + "Investments-Trusts.txt"
        Dim fi9k As New System.IO.FileInfo(LifeLineTrustsInv)
        Dim LifeLineAutoIns As String = "\LLOrganizer\" + Sharelltr + BkSls + "Insurance-Auto.txt"
        Dim fi9l As New System.IO.FileInfo(LifeLineAutoIns)
        Dim LifeLineRecreationalIns As String = "\LLOrganizer\" + Sharelltr + BkSls + "Insurance-Recreational.txt"
        Dim fi9m As New System.IO.FileInfo(LifeLineRecreationalIns)
        Dim LifeLineLifeIns As String = "\LLOrganizer\" + Sharelltr + BkSls + "Insurance-Life.txt"
        Dim fi9n As New System.IO.FileInfo(LifeLineLifeIns)
        Dim LifeLineHomeownersIns As String = "\LLOrganizer\" + Sharelltr + BkSls + "Insurance-Homeowners.txt"
        Dim fi9o As New System.IO.FileInfo(LifeLineHomeownersIns)
        Dim LifeLineMiscIns As String = "\LLOrganizer\" + Sharelltr + BkSls + "Insurance-Misc.txt"
        Dim fi9p As New System.IO.FileInfo(LifeLineMiscIns)
        Dim LifeLineEmployerEmp As String = "\LLOrganizer\" + Sharelltr + BkSls + "Employment-Employer.txt"
        Dim fi9q As New System.IO.FileInfo(LifeLineEmployerEmp)
        Dim LifeLineBenefitsEmp As String = "\LLOrganizer\" + Sharelltr + BkSls + "Employment-Benefits.txt"
        Dim fi9r As New System.IO.FileInfo(LifeLineBenefitsEmp)
        Dim LifeLineContractEmp As String = "\LLOrganizer\" + Sharelltr + BkSls + "Employment-Contract.txt"
        Dim fi9s As New System.IO.FileInfo(LifeLineContractEmp)
        Dim LifeLineMiscEmp As String = "\LLOrganizer\" + Sharelltr + BkSls + "Employment-Misc.txt"
        Dim fi9t As New System.IO.FileInfo(LifeLineMiscEmp)
        Dim LifeLineSundryInc As String = "\LLOrganizer\" + Sharelltr + BkSls + "Income-Sundry.txt"
        Dim fi9u As New System.IO.FileInfo(LifeLineSundryInc)
        Dim LifeLineSSInc As String = "\LLOrganizer\" + Sharelltr + BkSls + "Income-SocSec.txt"
        Dim fi9v As New System.IO.FileInfo(LifeLineSSInc)
        ' Legal-LifeLine.txt here and Insurance-Life.txt above are separate files with separate
        ' checks. Each appears in the output in its own group, even though both names mention
        ' life.
        Dim LifeLineLifeLineLegal As String = "\LLOrganizer\" + Sharelltr + BkSls + "Legal-LifeLine.txt"
        Dim fi9x As New System.IO.FileInfo(LifeLineLifeLineLegal)
        Dim LifeLineDivorceLegal As String = "\LLOrganizer\" + Sharelltr + BkSls + "Legal-Divorce.txt"
        Dim fi9y As New System.IO.FileInfo(LifeLineDivorceLegal)
        Dim LifeLineTitlesDeedsLegal As String = "\LLOrganizer\" + Sharelltr + BkSls + "Legal-TitlesDeeds.txt"
        Dim fi9z As New System.IO.FileInfo(LifeLineTitlesDeedsLegal)
        Dim LifeLinePendingLegal As String = "\LLOrganizer\" + Sharelltr + BkSls + "Legal-Pending.txt"
        Dim fi9aa As New System.IO.FileInfo(LifeLinePendingLegal)
        Dim LifeLineChildCareLegal As String = "\LLOrganizer\" + Sharelltr + BkSls + "Legal-ChildCare.txt"
        Dim fi9ab As New System.IO.FileInfo(LifeLineChildCareLegal)
        Dim LifeLineMortgageLia As String = "\LLOrganizer\" + Sharelltr + BkSls + "Liabilities-Mortgage.txt"
        Dim fi9ac As New System.IO.FileInfo(LifeLineMortgageLia)
        Dim LifeLineLegalLia As String = "\LLOrganizer\" + Sharelltr + BkSls + "Liabilities-Legal.txt"
        Dim fi9ad As New System.IO.FileInfo(LifeLineLegalLia)
        Dim LifeLineLoansLia As String = "\LLOrganizer\" + Sharelltr + BkSls + "Liabilities-Loans.txt"
        Dim fi9ae As New System.IO.FileInfo(LifeLineLoansLia)
        ' The Medical group, including Medical-Insurance.txt, is copied after the Liabilities
        ' group. Medical insurance text is therefore not next to the Insurance-* sections in the
        ' output.
        Dim LifeLineMedicationMed As String = "\LLOrganizer\" + Sharelltr + BkSls + "Medical-Medication.txt"
        Dim fi9af As New System.IO.FileInfo(LifeLineMedicationMed)
        Dim LifeLinePhysiciansMed As String = "\LLOrganizer\" + Sharelltr + BkSls + "Medical-Physicians.txt"
        Dim fi9ag As New System.IO.FileInfo(LifeLinePhysiciansMed)
        Dim LifeLineInsuranceMed As String = "\LLOrganizer\" + Sharelltr + BkSls + "Medical-Insurance.txt"
        Dim fi9ah As New System.IO.FileInfo(LifeLineInsuranceMed)
        Dim LifeLineHospitalMed As String = "\LLOrganizer\" + Sharelltr + BkSls + "Medical-Hospital.txt"
        Dim fi9ai As New System.IO.FileInfo(LifeLineHospitalMed)
        Dim LifeLineObituaryPers As String = "\LLOrganizer\" + Sharelltr + BkSls + "Personal-Obit.txt"
        Dim fi9aj As New System.IO.FileInfo(LifeLineObituaryPers)
        Dim LifeLineMiscPers As String = "\LLOrganizer\" + Sharelltr + BkSls + "Personal-Misc.txt"
        Dim fi9ak As New System.IO.FileInfo(LifeLineMiscPers)
        Dim LifeLineBurialPers As String = "\LLOrganizer\" + Sharelltr + BkSls + "Personal-Burial.txt"
        Dim fi9al As New System.IO.FileInfo(LifeLineBurialPers)
        Dim LifeLineChurchAff As String = "\LLOrganizer\" + Sharelltr + BkSls + "Affiliations-Church.txt"
        Dim fi9am As New System.IO.FileInfo(LifeLineChurchAff)
        Dim LifeLineClubsAff As String = "\LLOrganizer\" + Sharelltr + BkSls + "Affiliations-Clubs.txt"
        Dim fi9an As New System.IO.FileInfo(LifeLineClubsAff)
        Dim LifeLineAssocAff As String = "\LLOrganizer\" + Sharelltr + BkSls + "Affiliations-Assns.txt"
        Dim fi9ao As New System.IO.FileInfo(LifeLineAssocAff)
        Dim LifeLineGovTax As String = "\LLOrganizer\" + Sharelltr + BkSls + "Taxes-Gov.txt"
        Dim fi9ap As New System.IO.FileInfo(LifeLineGovTax)
        Dim LifeLineREstateTax As String = "\LLOrganizer\" + Sharelltr + BkSls + "Taxes-Real.txt"
        Dim fi9aq As New System.IO.FileInfo(LifeLineREstateTax)
        Dim LifeLineBasicCont As String = "\LLOrganizer\" + Sharelltr + BkSls + "Contact-List.txt"
        Dim fi9ar As New System.IO.FileInfo(LifeLineBasicCont)
        ' Other-MiscA, MiscB and MiscC are the last three section files. Their text is the last
        ' profile content before the scratch lines.
        Dim LifeLineMiscA As String = "\LLOrganizer\" + Sharelltr + BkSls + "Other-MiscA.txt"
        Dim fi9as As New System.IO.FileInfo(LifeLineMiscA)
        Dim LifeLineMiscB As String = "\LLOrganizer\" + Sharelltr + BkSls + "Other-MiscB.txt"
        Dim fi9at As New System.IO.FileInfo(LifeLineMiscB)
        Dim LifeLineMiscC As String = "\LLOrganizer\" + Sharelltr + BkSls + "Other-MiscC.txt"
        Dim fi9au As New System.IO.FileInfo(LifeLineMiscC)
        'Now the user profile will be in state that they have created the Profile.
        Dim Assembler As System.IO.StreamWriter
        ' This is the first write to Assembler.txt in this run, and the tree was recreated above,
        ' so AppendText normally creates the file here. The title and timestamp therefore come
        ' first in the output, ahead of the header section.
        Assembler = System.IO.File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
        Try
            Dim renderTitle As String
            Dim timeData As String
            renderTitle = "Life Line Organizer Render process - Dated:"
            Assembler.WriteLine(renderTitle)
            ' CStr on a Date formats it with the current culture, so the exact text of this line
            ' depends on the machine's regional settings. Two machines rendering at the same
            ' moment can produce different date lines.
            timeData = CStr(DateTime.Now)
            Assembler.WriteLine(timeData)
        Finally
            ' Closing here flushes the two lines before the header block opens its own writer on
            ' the same file. AppendText opens the file without letting another writer in, so a
            ' second writer opened while this one was still open would fail.
            Assembler.Close()
        End Try

        'As far as writing to this file our stream, because the file name has the potential of changing

        'Beware, the file name does change based on which profile you're rendering so its not like everytime 
        'we will be opening the same fixed assembler file. It's always going to be named based on the ProfileNumber branch.
        If fi1.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineHeaderTxtFile As System.IO.StreamReader
            ' The output path is rebuilt from Sharelltr and BkSls in every block instead of being
            ' held in one variable. Every copy of this expression must stay identical, because a
            ' block with a different string would append to a different file.
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineHeaderTxtFile = System.IO.File.OpenText(LifeLineHeader)
            Dim lineHD As String
            lineHD = LifeLineHeaderTxtFile.ReadLine
            ' An empty source file makes the first ReadLine return Nothing. The loop body then
            ' never runs, and the section adds nothing to the output, not even a blank line.
            While Not lineHD Is Nothing
                ' ReadLine strips each line terminator, and WriteLine adds the writer's own
                ' NewLine. Every copied line therefore ends with the platform line ending,
                ' whatever the source used. For example, a source holding A, a bare LF, then B
                ' with no final terminator becomes A CRLF B CRLF on Windows.
                AssemblerProfile.WriteLine(lineHD)
                lineHD = LifeLineHeaderTxtFile.ReadLine
            End While
            LifeLineHeaderTxtFile.Close()
            ' These Close calls are not in a Try block. If OpenText or ReadLine throws, the
            ' exception leaves the handler while the writer opened just above is still holding
            ' Assembler.txt.
            AssemblerProfile.Close()
        Else
            ' A missing section leaves nothing in Assembler.txt at this point. Instead, one
            ' labelled line goes to the scratch file, which the block after the last section
            ' copies to the end. For example, if only Header.txt is missing, the scratch file
            ' holds the single Header line and the output ends with it.
            Dim Fault As System.IO.StreamWriter
            ' \ScratchFile.txt sits outside \LgProfiles, so the tree delete at the start does not
            ' clear it. It is removed only by the Delete near the end of the handler. Lines
            ' written by a run that stopped before that point are still in the file when the next
            ' run appends its own.
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Header) is Unused"
                Fault.WriteLine(errors)
            Finally
                ' The Finally closes the scratch writer even when WriteLine throws. The next
                ' missing section can then open the file again, since an unclosed AppendText
                ' writer would block it.
                Fault.Close()
            End Try
        End If
        ' Banking-Checking follows the header. Each block declares its own writer named
        ' AssemblerProfile and its own reader. That compiles because a Dim inside an If or Else
        ' part is scoped to that part, so the names never clash across blocks.
        If fi2.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBankTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' The existence check above used the FileInfo built from the same path string that is
            ' opened here. If either the string or the FileInfo is changed without the other, the
            ' code checks one file and reads another.
            LifeLineBankTxtFile = System.IO.File.OpenText(LifeLineCheckingBanking)
            Dim lineBC As String
            lineBC = LifeLineBankTxtFile.ReadLine
            While Not lineBC Is Nothing
                ' Copying line by line instead of with ReadToEnd guarantees a line break after the
                ' last line of every section. If the checking file ends with "Balance 10" and no
                ' terminator, the safety deposit box text still starts on a new line.
                AssemblerProfile.WriteLine(lineBC)
                lineBC = LifeLineBankTxtFile.ReadLine
            End While
            LifeLineBankTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                ' Every label in the scratch file has the same shape: LifeGuard Profile, the
                ' section name in parentheses, then "is Unused". Reading the output, the scratch
                ' lines are the ones in that shape at its end.
                errors = "LifeGuard Profile (Banking-Checking) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'For BankingSafetyDepository below
        If fi3.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineSafetyDepUnitTxtFile As System.IO.StreamReader
            ' The safety deposit box text follows checking directly. Like every other block, this
            ' one adds no separator or heading, so any section title has to be inside the source
            ' file itself.
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineSafetyDepUnitTxtFile = System.IO.File.OpenText(LifeLineSafetyDepBox)
            Dim lineBS As String
            lineBS = LifeLineSafetyDepUnitTxtFile.ReadLine
            While Not lineBS Is Nothing
                AssemblerProfile.WriteLine(lineBS)
                lineBS = LifeLineSafetyDepUnitTxtFile.ReadLine
            End While
            LifeLineSafetyDepUnitTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Banking-SafetyDepBox) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'BankingCreditcards Below
        If fi4.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBankCCardTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Exists only tests whether the file is present. A credit card file that is present
            ' but locked or unreadable passes the check, and OpenText then throws out of the
            ' handler instead of writing a scratch line.
            LifeLineBankCCardTxtFile = System.IO.File.OpenText(LifeLineCreditCard)
            Dim lineBCR As String
            lineBCR = LifeLineBankCCardTxtFile.ReadLine
            While Not lineBCR Is Nothing
                AssemblerProfile.WriteLine(lineBCR)
                lineBCR = LifeLineBankCCardTxtFile.ReadLine
            End While
            LifeLineBankCCardTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Banking-CreditCard) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If

        'BankingSavings Below
        If fi5.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBankSavingsTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' FileInfo.Exists is False for a directory, so a folder named Banking-Savings.txt is
            ' reported as unused instead of being opened.
            LifeLineBankSavingsTxtFile = System.IO.File.OpenText(LifeLineSavings)
            Dim lineS As String
            lineS = LifeLineBankSavingsTxtFile.ReadLine
            While Not lineS Is Nothing
                AssemblerProfile.WriteLine(lineS)
                lineS = LifeLineBankSavingsTxtFile.ReadLine
            End While
            LifeLineBankSavingsTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            ' Each missing section opens and closes the scratch file once for its single line.
            ' Lines therefore pile up in the order the blocks run, and the scratch text at the end
            ' of the output follows the same section order as the copied text.
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Banking-Savings) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'BankingMisc Below
        If fi6.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBankMiscTxtFile As System.IO.StreamReader
            ' Banking-Misc closes the banking group; the block after it starts the business group.
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineBankMiscTxtFile = System.IO.File.OpenText(LifeLineMiscBanking)
            Dim lineSMisc As String
            lineSMisc = LifeLineBankMiscTxtFile.ReadLine
            While Not lineSMisc Is Nothing
                AssemblerProfile.WriteLine(lineSMisc)
                lineSMisc = LifeLineBankMiscTxtFile.ReadLine
            End While
            LifeLineBankMiscTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                ' A scratch label is free text and does not have to match the file name. Here the
                ' file is Banking-Misc.txt but the line reads Banking-Miscellneous, so searching
                ' the scratch lines by file name will not find this one.
                errors = "LifeGuard Profile (Banking-Miscellneous) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'BusinessOwnerships Below
        If fi20.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBusOwnTxtFile As System.IO.StreamReader
            ' Business-Ownerships is checked through fi20, which was declared after fi6 and before
            ' fi7, matching where this block runs.
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineBusOwnTxtFile = System.IO.File.OpenText(LifeLineOwnerships)
            Dim lineBO As String
            lineBO = LifeLineBusOwnTxtFile.ReadLine
            While Not lineBO Is Nothing
                AssemblerProfile.WriteLine(lineBO)
                lineBO = LifeLineBusOwnTxtFile.ReadLine
            End While
            LifeLineBusOwnTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Business-Ownerships) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'BusinessPartnerships Below
        If fi21.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBPartTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Business-Partnerships, checked through fi21, is the last business section; household
            ' text follows it.
            LifeLineBPartTxtFile = System.IO.File.OpenText(LifeLinePartnerships)
            Dim lineBP As String
            lineBP = LifeLineBPartTxtFile.ReadLine
            While Not lineBP Is Nothing
                AssemblerProfile.WriteLine(lineBP)
                lineBP = LifeLineBPartTxtFile.ReadLine
            End While
            LifeLineBPartTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Business-Partnerships) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'HouseHoldCellPhones Below
        If fi7.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineHouseCPhone As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineHouseCPhone = System.IO.File.OpenText(LifeLineCellPhone)
            ' lineSMisc is also declared in the Banking-Misc block. The two are separate
            ' variables, because each Dim lives only inside its own If part.
            Dim lineSMisc As String
            lineSMisc = LifeLineHouseCPhone.ReadLine
            While Not lineSMisc Is Nothing
                AssemblerProfile.WriteLine(lineSMisc)
                lineSMisc = LifeLineHouseCPhone.ReadLine
            End While
            LifeLineHouseCPhone.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Household-CellPhone) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'HouseHoldFire Below
        If fi8.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineFSafeTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Household-FireSafe uses lineFS, and the Homeowners Associations block declares its
            ' own lineFS later. That is again legal only because each is scoped to its own block.
            LifeLineFSafeTxtFile = System.IO.File.OpenText(LifeLineFireSafe)
            Dim lineFS As String
            lineFS = LifeLineFSafeTxtFile.ReadLine
            While Not lineFS Is Nothing
                AssemblerProfile.WriteLine(lineFS)
                lineFS = LifeLineFSafeTxtFile.ReadLine
            End While
            LifeLineFSafeTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Household-FireSafe) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'HouseHoldContracts Below
        If fi9a.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineHHContTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Household-Contracts.txt is a different file from Employment-Contract.txt, which is
            ' copied later. Each has its own check and its own scratch label.
            LifeLineHHContTxtFile = System.IO.File.OpenText(LifeLineContracts)
            Dim lineHHC As String
            lineHHC = LifeLineHHContTxtFile.ReadLine
            While Not lineHHC Is Nothing
                AssemblerProfile.WriteLine(lineHHC)
                lineHHC = LifeLineHHContTxtFile.ReadLine
            End While
            LifeLineHHContTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Household-Contracts) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'HouseHold-HomeOwnerAssns below
        If fi9b.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineHHHoaTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineHHHoaTxtFile = System.IO.File.OpenText(LifeLineHoaHouse)
            Dim lineFS As String
            lineFS = LifeLineHHHoaTxtFile.ReadLine
            While Not lineFS Is Nothing
                AssemblerProfile.WriteLine(lineFS)
                lineFS = LifeLineHHHoaTxtFile.ReadLine
            End While
            LifeLineHHHoaTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                ' The label here reads Household-Homeowners Associations, while the file is
                ' Household-HomeownersAssns.txt.
                errors = "LifeGuard Profile (Household-Homeowners Associations) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'HouseHold-Pest Below
        If fi9c.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLinePestTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Pest control text follows the homeowners association text, within the household
            ' group, which runs from CellPhone to Misc.
            LifeLinePestTxtFile = System.IO.File.OpenText(LifeLinePestControl)
            Dim linePest As String
            linePest = LifeLinePestTxtFile.ReadLine
            While Not linePest Is Nothing
                AssemblerProfile.WriteLine(linePest)
                linePest = LifeLinePestTxtFile.ReadLine
            End While
            LifeLinePestTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Household-PestControl) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Household-Utilities below
        If fi9d.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineUtiliTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Household-Utilities goes through the same copy and scratch pattern; only its source
            ' path, reader and label differ from the blocks around it.
            LifeLineUtiliTxtFile = System.IO.File.OpenText(LifeLineUtilities)
            Dim lineUTIL As String
            lineUTIL = LifeLineUtiliTxtFile.ReadLine
            While Not lineUTIL Is Nothing
                AssemblerProfile.WriteLine(lineUTIL)
                lineUTIL = LifeLineUtiliTxtFile.ReadLine
            End While
            LifeLineUtiliTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Household-Utilities) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Household-Subscriptions below
        If fi9e.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineSubsTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Subscriptions come after utilities and before the household miscellany. Swapping two
            ' household blocks swaps their text in Assembler.txt without any other effect.
            LifeLineSubsTxtFile = System.IO.File.OpenText(LifeLineSubscriptions)
            Dim lineSUB As String
            lineSUB = LifeLineSubsTxtFile.ReadLine
            While Not lineSUB Is Nothing
                AssemblerProfile.WriteLine(lineSUB)
                lineSUB = LifeLineSubsTxtFile.ReadLine
            End While
            LifeLineSubsTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Household-Subscriptions) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Household-Miscellaneous section below
        If fi9f.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineHomeMTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Household-Misc is the last household section; the investments group starts in the
            ' next block.
            LifeLineHomeMTxtFile = System.IO.File.OpenText(LifeLineMiscHouse)
            Dim lineHM As String
            lineHM = LifeLineHomeMTxtFile.ReadLine
            While Not lineHM Is Nothing
                AssemblerProfile.WriteLine(lineHM)
                lineHM = LifeLineHomeMTxtFile.ReadLine
            End While
            LifeLineHomeMTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Household-Misc) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Investments-RealEstate below
        If fi9g.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineReTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Investments-RealEstate.txt and Taxes-Real.txt, read much later, are different files.
            ' A real estate entry kept in one is not picked up by the other's block.
            LifeLineReTxtFile = System.IO.File.OpenText(LifeLineRealEstateInv)
            Dim lineRE As String
            lineRE = LifeLineReTxtFile.ReadLine
            While Not lineRE Is Nothing
                AssemblerProfile.WriteLine(lineRE)
                lineRE = LifeLineReTxtFile.ReadLine
            End While
            LifeLineReTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Investments-RealEstate) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Investments Finance below
        If fi9h.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineFITxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineFITxtFile = System.IO.File.OpenText(LifeLineFinancialInv)
            Dim lineFI As String
            lineFI = LifeLineFITxtFile.ReadLine
            While Not lineFI Is Nothing
                AssemblerProfile.WriteLine(lineFI)
                lineFI = LifeLineFITxtFile.ReadLine
            End While
            LifeLineFITxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Investments-Financial) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Investments-Valuables below
        If fi9i.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineValTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineValTxtFile = System.IO.File.OpenText(LifeLineValuablesInv)
            Dim lineVA As String
            lineVA = LifeLineValTxtFile.ReadLine
            While Not lineVA Is Nothing
                AssemblerProfile.WriteLine(lineVA)
                lineVA = LifeLineValTxtFile.ReadLine
            End While
            LifeLineValTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Investments-Valuables) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Investments-Misc below
        If fi9j.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMiscTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMiscTxtFile = System.IO.File.OpenText(LifeLineMiscInv)
            ' lineMI is declared again in the Insurance-Misc block. Each declaration belongs to
            ' its own If part, so the copies do not share a value.
            Dim lineMI As String
            lineMI = LifeLineMiscTxtFile.ReadLine
            While Not lineMI Is Nothing
                AssemblerProfile.WriteLine(lineMI)
                lineMI = LifeLineMiscTxtFile.ReadLine
            End While
            LifeLineMiscTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Investments-Misc) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'provides the read information to give to the file and the updating of the file
        'Investments-Trusts below
        If fi9k.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineTrustTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Trusts close the investments group; the insurance group follows.
            LifeLineTrustTxtFile = System.IO.File.OpenText(LifeLineTrustsInv)
            Dim lineTR As String
            lineTR = LifeLineTrustTxtFile.ReadLine
            While Not lineTR Is Nothing
                AssemblerProfile.WriteLine(lineTR)
                lineTR = LifeLineTrustTxtFile.ReadLine
            End While
            LifeLineTrustTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Investments-Trusts) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Insurance-Auto below
        If fi9l.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineAutoInsTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineAutoInsTxtFile = System.IO.File.OpenText(LifeLineAutoIns)
            Dim lineAU As String
            lineAU = LifeLineAutoInsTxtFile.ReadLine
            While Not lineAU Is Nothing
                AssemblerProfile.WriteLine(lineAU)
                lineAU = LifeLineAutoInsTxtFile.ReadLine
            End While
            LifeLineAutoInsTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Insurance-Auto) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Insurance-Recreational below
        If fi9m.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineRecInsTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineRecInsTxtFile = System.IO.File.OpenText(LifeLineRecreationalIns)
            Dim lineRI As String
            lineRI = LifeLineRecInsTxtFile.ReadLine
            While Not lineRI Is Nothing
                AssemblerProfile.WriteLine(lineRI)
                lineRI = LifeLineRecInsTxtFile.ReadLine
            End While
            LifeLineRecInsTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Insurance-Recreational) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Insurance-Life below
        If fi9n.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineLIInTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Insurance-Life.txt is read here; Legal-LifeLine.txt, despite the similar name, has
            ' its own block in the legal group.
            LifeLineLIInTxtFile = System.IO.File.OpenText(LifeLineLifeIns)
            Dim lineLII As String
            lineLII = LifeLineLIInTxtFile.ReadLine
            While Not lineLII Is Nothing
                AssemblerProfile.WriteLine(lineLII)
                lineLII = LifeLineLIInTxtFile.ReadLine
            End While
            LifeLineLIInTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Insurance-Life) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Insurance-Homeowners below
        If fi9o.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineHOInTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineHOInTxtFile = System.IO.File.OpenText(LifeLineHomeownersIns)
            Dim lineHI As String
            lineHI = LifeLineHOInTxtFile.ReadLine
            While Not lineHI Is Nothing
                AssemblerProfile.WriteLine(lineHI)
                lineHI = LifeLineHOInTxtFile.ReadLine
            End While
            LifeLineHOInTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Insurance-Homeowners) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Insurance-Misc below
        If fi9p.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMiscInTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Insurance-Misc ends the insurance group; the employment group follows.
            LifeLineMiscInTxtFile = System.IO.File.OpenText(LifeLineMiscIns)
            Dim lineMI As String
            lineMI = LifeLineMiscInTxtFile.ReadLine
            While Not lineMI Is Nothing
                AssemblerProfile.WriteLine(lineMI)
                lineMI = LifeLineMiscInTxtFile.ReadLine
            End While
            LifeLineMiscInTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Insurance-Misc) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Employment-Employer below
        If fi9q.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineEmployerTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineEmployerTxtFile = System.IO.File.OpenText(LifeLineEmployerEmp)
            Dim lineEmp As String
            lineEmp = LifeLineEmployerTxtFile.ReadLine
            While Not lineEmp Is Nothing
                AssemblerProfile.WriteLine(lineEmp)
                lineEmp = LifeLineEmployerTxtFile.ReadLine
            End While
            LifeLineEmployerTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Employment-Employer) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Employment-Benefits below
        If fi9r.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBenefitTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineBenefitTxtFile = System.IO.File.OpenText(LifeLineBenefitsEmp)
            Dim lineEB As String
            lineEB = LifeLineBenefitTxtFile.ReadLine
            While Not lineEB Is Nothing
                AssemblerProfile.WriteLine(lineEB)
                lineEB = LifeLineBenefitTxtFile.ReadLine
            End While
            LifeLineBenefitTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Employment-Benefits) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Employment-Contract below
        If fi9s.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineContractsTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Employment-Contract.txt is opened here, not the Household-Contracts.txt copied
            ' earlier. The two groups never read each other's file.
            LifeLineContractsTxtFile = System.IO.File.OpenText(LifeLineContractEmp)
            Dim lineEC As String
            lineEC = LifeLineContractsTxtFile.ReadLine
            While Not lineEC Is Nothing
                AssemblerProfile.WriteLine(lineEC)
                lineEC = LifeLineContractsTxtFile.ReadLine
            End While
            LifeLineContractsTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Employment-Contract) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Employment-Misc below
        If fi9t.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineEmpMiscTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineEmpMiscTxtFile = System.IO.File.OpenText(LifeLineMiscEmp)
            Dim lineEM As String
            lineEM = LifeLineEmpMiscTxtFile.ReadLine
            While Not lineEM Is Nothing
                AssemblerProfile.WriteLine(lineEM)
                lineEM = LifeLineEmpMiscTxtFile.ReadLine
            End While
            LifeLineEmpMiscTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Employment-Misc) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        ' Income-Sundry and Income-SocSec are the two income sections, copied after all employment
        ' text and before the legal group.
        If fi9u.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineIncSundTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineIncSundTxtFile = System.IO.File.OpenText(LifeLineSundryInc)
            Dim lineis As String
            lineis = LifeLineIncSundTxtFile.ReadLine
            While Not lineis Is Nothing
                AssemblerProfile.WriteLine(lineis)
                lineis = LifeLineIncSundTxtFile.ReadLine
            End While
            LifeLineIncSundTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Income-Sundry) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'IncomeSocial below
        If fi9v.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineIncSocTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineIncSocTxtFile = System.IO.File.OpenText(LifeLineSSInc)
            Dim lineSS As String
            lineSS = LifeLineIncSocTxtFile.ReadLine
            While Not lineSS Is Nothing
                AssemblerProfile.WriteLine(lineSS)
                lineSS = LifeLineIncSocTxtFile.ReadLine
            End While
            LifeLineIncSocTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                ' The label here reads Income-Social Security, while the file is
                ' Income-SocSec.txt.
                errors = "LifeGuard Profile (Income-Social Security) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Legal-LifeLine below
        If fi9x.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LegalLifeLineTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LegalLifeLineTxtFile = System.IO.File.OpenText(LifeLineLifeLineLegal)
            ' lineLL is declared again in the Liabilities-Legal block; as with the other repeated
            ' names, each If part has its own copy.
            Dim lineLL As String
            lineLL = LegalLifeLineTxtFile.ReadLine
            While Not lineLL Is Nothing
                AssemblerProfile.WriteLine(lineLL)
                lineLL = LegalLifeLineTxtFile.ReadLine
            End While
            LegalLifeLineTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Legal-LifeLine) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'LegalDivorce below
        If fi9y.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineDivorceTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineDivorceTxtFile = System.IO.File.OpenText(LifeLineDivorceLegal)
            Dim lineLD As String
            lineLD = LifeLineDivorceTxtFile.ReadLine
            While Not lineLD Is Nothing
                AssemblerProfile.WriteLine(lineLD)
                lineLD = LifeLineDivorceTxtFile.ReadLine
            End While
            LifeLineDivorceTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Legal-Divorce) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Legal-TitlesDeeds below
        If fi9z.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineTitlesTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Titles and deeds text lands in the middle of the legal group, after divorce and
            ' before pending matters.
            LifeLineTitlesTxtFile = System.IO.File.OpenText(LifeLineTitlesDeedsLegal)
            Dim lineLTD As String
            lineLTD = LifeLineTitlesTxtFile.ReadLine
            While Not lineLTD Is Nothing
                AssemblerProfile.WriteLine(lineLTD)
                lineLTD = LifeLineTitlesTxtFile.ReadLine
            End While
            LifeLineTitlesTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Legal-TitlesDeeds) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Legal-Pending below
        If fi9aa.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLinePendingTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLinePendingTxtFile = System.IO.File.OpenText(LifeLinePendingLegal)
            Dim lineLP As String
            lineLP = LifeLinePendingTxtFile.ReadLine
            While Not lineLP Is Nothing
                AssemblerProfile.WriteLine(lineLP)
                lineLP = LifeLinePendingTxtFile.ReadLine
            End While
            LifeLinePendingTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Legal-Pending) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Legal-ChildCare below
        If fi9ab.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineChildTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Legal-ChildCare is the last legal section; the liabilities group follows.
            LifeLineChildTxtFile = System.IO.File.OpenText(LifeLineChildCareLegal)
            Dim lineLC As String
            lineLC = LifeLineChildTxtFile.ReadLine
            While Not lineLC Is Nothing
                AssemblerProfile.WriteLine(lineLC)
                lineLC = LifeLineChildTxtFile.ReadLine
            End While
            LifeLineChildTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Legal-ChildCare) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Liabilities-Mortgage below
        If fi9ac.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMortTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMortTxtFile = System.IO.File.OpenText(LifeLineMortgageLia)
            Dim lineLM As String
            lineLM = LifeLineMortTxtFile.ReadLine
            While Not lineLM Is Nothing
                AssemblerProfile.WriteLine(lineLM)
                lineLM = LifeLineMortTxtFile.ReadLine
            End While
            LifeLineMortTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Liabilities-Mortgage) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Liabilities-Legal below
        If fi9ad.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineLegalLiaTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineLegalLiaTxtFile = System.IO.File.OpenText(LifeLineLegalLia)
            Dim lineLL As String
            lineLL = LifeLineLegalLiaTxtFile.ReadLine
            While Not lineLL Is Nothing
                AssemblerProfile.WriteLine(lineLL)
                lineLL = LifeLineLegalLiaTxtFile.ReadLine
            End While
            LifeLineLegalLiaTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Liabilities-Legal) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Liabilites-Loans below
        If fi9ae.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineLoansTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineLoansTxtFile = System.IO.File.OpenText(LifeLineLoansLia)
            Dim lineLO As String
            lineLO = LifeLineLoansTxtFile.ReadLine
            While Not lineLO Is Nothing
                AssemblerProfile.WriteLine(lineLO)
                lineLO = LifeLineLoansTxtFile.ReadLine
            End While
            LifeLineLoansTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Liabilities-Loans) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Medical-Medication below
        If fi9af.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMediMedTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMediMedTxtFile = System.IO.File.OpenText(LifeLineMedicationMed)
            Dim lineMM As String
            lineMM = LifeLineMediMedTxtFile.ReadLine
            While Not lineMM Is Nothing
                AssemblerProfile.WriteLine(lineMM)
                lineMM = LifeLineMediMedTxtFile.ReadLine
            End While
            LifeLineMediMedTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Medical-Medication) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Medical-Physicians below
        If fi9ag.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMediPhysTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMediPhysTxtFile = System.IO.File.OpenText(LifeLinePhysiciansMed)
            Dim linePhys As String
            linePhys = LifeLineMediPhysTxtFile.ReadLine
            While Not linePhys Is Nothing
                AssemblerProfile.WriteLine(linePhys)
                linePhys = LifeLineMediPhysTxtFile.ReadLine
            End While
            LifeLineMediPhysTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Medical-Physicians) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Medical-Insurance below
        If fi9ah.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMedicalInsTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' Medical-Insurance.txt is copied here with the medical sections, apart from the
            ' Insurance-* group earlier in the output.
            LifeLineMedicalInsTxtFile = System.IO.File.OpenText(LifeLineInsuranceMed)
            Dim lineIns As String
            lineIns = LifeLineMedicalInsTxtFile.ReadLine
            While Not lineIns Is Nothing
                AssemblerProfile.WriteLine(lineIns)
                lineIns = LifeLineMedicalInsTxtFile.ReadLine
            End While
            LifeLineMedicalInsTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Medical-Insurance) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Medical-Hospital section below
        If fi9ai.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMediHospTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMediHospTxtFile = System.IO.File.OpenText(LifeLineHospitalMed)
            Dim lineHos As String
            lineHos = LifeLineMediHospTxtFile.ReadLine
            While Not lineHos Is Nothing
                AssemblerProfile.WriteLine(lineHos)
                lineHos = LifeLineMediHospTxtFile.ReadLine
            End While
            LifeLineMediHospTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Medical-Hospital) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Personal-Obituary below
        If fi9aj.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineObituaryPesTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineObituaryPesTxtFile = System.IO.File.OpenText(LifeLineObituaryPers)
            Dim lineObit As String
            lineObit = LifeLineObituaryPesTxtFile.ReadLine
            While Not lineObit Is Nothing
                AssemblerProfile.WriteLine(lineObit)
                lineObit = LifeLineObituaryPesTxtFile.ReadLine
            End While
            LifeLineObituaryPesTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                ' The label here reads Personal-Obituary, while the file is Personal-Obit.txt.
                errors = "LifeGuard Profile (Personal-Obituary) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Personal-Miscellaneous by below
        If fi9ak.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMiscPSTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMiscPSTxtFile = System.IO.File.OpenText(LifeLineMiscPers)
            Dim lineMSC As String
            lineMSC = LifeLineMiscPSTxtFile.ReadLine
            While Not lineMSC Is Nothing
                AssemblerProfile.WriteLine(lineMSC)
                lineMSC = LifeLineMiscPSTxtFile.ReadLine
            End While
            LifeLineMiscPSTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Personal-Misc) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Personal-Burial below
        If fi9al.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineBurialTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineBurialTxtFile = System.IO.File.OpenText(LifeLineBurialPers)
            Dim lineBUR As String
            lineBUR = LifeLineBurialTxtFile.ReadLine
            While Not lineBUR Is Nothing
                AssemblerProfile.WriteLine(lineBUR)
                lineBUR = LifeLineBurialTxtFile.ReadLine
            End While
            LifeLineBurialTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Personal-Burial) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Affiliations-Church below
        If fi9am.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineAffChurchTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineAffChurchTxtFile = System.IO.File.OpenText(LifeLineChurchAff)
            Dim lineCA As String
            lineCA = LifeLineAffChurchTxtFile.ReadLine
            While Not lineCA Is Nothing
                AssemblerProfile.WriteLine(lineCA)
                lineCA = LifeLineAffChurchTxtFile.ReadLine
            End While
            LifeLineAffChurchTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Affiliations-Church) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Affiliations-Clubs below
        If fi9an.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineClubTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineClubTxtFile = System.IO.File.OpenText(LifeLineClubsAff)
            Dim lineClub As String
            lineClub = LifeLineClubTxtFile.ReadLine
            While Not lineClub Is Nothing
                AssemblerProfile.WriteLine(lineClub)
                lineClub = LifeLineClubTxtFile.ReadLine
            End While
            LifeLineClubTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Affiliations-Clubs) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Affilitions-Assn below
        If fi9ao.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineAffAssocTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineAffAssocTxtFile = System.IO.File.OpenText(LifeLineAssocAff)
            Dim lineAA As String
            lineAA = LifeLineAffAssocTxtFile.ReadLine
            While Not lineAA Is Nothing
                AssemblerProfile.WriteLine(lineAA)
                lineAA = LifeLineAffAssocTxtFile.ReadLine
            End While
            LifeLineAffAssocTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Affiliations-Assns) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Taxes-Government below
        If fi9ap.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineGovTTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineGovTTxtFile = System.IO.File.OpenText(LifeLineGovTax)
            Dim lineGT As String
            lineGT = LifeLineGovTTxtFile.ReadLine
            While Not lineGT Is Nothing
                AssemblerProfile.WriteLine(lineGT)
                lineGT = LifeLineGovTTxtFile.ReadLine
            End While
            LifeLineGovTTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Taxes-Gov) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Taxes-Realestate below
        If fi9aq.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineRETTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineRETTxtFile = System.IO.File.OpenText(LifeLineREstateTax)
            Dim lineRT As String
            lineRT = LifeLineRETTxtFile.ReadLine
            While Not lineRT Is Nothing
                AssemblerProfile.WriteLine(lineRT)
                lineRT = LifeLineRETTxtFile.ReadLine
            End While
            LifeLineRETTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                ' The label here reads Taxes-Real Estate, while the file is Taxes-Real.txt.
                errors = "LifeGuard Profile (Taxes-Real Estate) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Contact-List below
        If fi9ar.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineContTxtFile As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineContTxtFile = System.IO.File.OpenText(LifeLineBasicCont)
            Dim lineCont As String
            lineCont = LifeLineContTxtFile.ReadLine
            While Not lineCont Is Nothing
                AssemblerProfile.WriteLine(lineCont)
                lineCont = LifeLineContTxtFile.ReadLine
            End While
            LifeLineContTxtFile.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Contact-List) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Other-MiscA below
        If fi9as.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMAReader As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ' The three Other-Misc readers follow the same copy loop; only the reader names change
            ' from TxtFile to Reader.
            LifeLineMAReader = System.IO.File.OpenText(LifeLineMiscA)
            Dim lineMA As String
            lineMA = LifeLineMAReader.ReadLine
            While Not lineMA Is Nothing
                AssemblerProfile.WriteLine(lineMA)
                lineMA = LifeLineMAReader.ReadLine
            End While
            LifeLineMAReader.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Other-MiscA) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Other-MiscB below
        If fi9at.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMBReader As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMBReader = System.IO.File.OpenText(LifeLineMiscB)
            Dim lineMB As String
            lineMB = LifeLineMBReader.ReadLine
            While Not lineMB Is Nothing
                AssemblerProfile.WriteLine(lineMB)
                lineMB = LifeLineMBReader.ReadLine
            End While
            LifeLineMBReader.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Other-MiscB) is Unused"
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If
        'Other-MiscC below
        If fi9au.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim LifeLineMCReader As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            LifeLineMCReader = System.IO.File.OpenText(LifeLineMiscC)
            Dim lineMC As String
            lineMC = LifeLineMCReader.ReadLine
            While Not lineMC Is Nothing
                AssemblerProfile.WriteLine(lineMC)
                lineMC = LifeLineMCReader.ReadLine
            End While
            LifeLineMCReader.Close()
            AssemblerProfile.Close()
        Else
            Dim Fault As System.IO.StreamWriter
            Fault = File.AppendText("\ScratchFile.txt")
            Try
                Dim errors As String
                errors = "LifeGuard Profile (Other-MiscC) is Unused"
                ' This is the last label a section can add. After this block the scratch file
                ' holds one line for each missing section, in block order, plus anything left from
                ' a run that did not reach the Delete.
                Fault.WriteLine(errors)
            Finally
                Fault.Close()
            End Try
        End If

        ' fi9.Exists is False when no scratch file exists, which happens when every section file
        ' was present and nothing was left from an earlier run. Nothing then follows the last
        ' section in Assembler.txt. There is no Else, so that case writes nothing.
        If fi9.Exists Then
            Dim AssemblerProfile As System.IO.StreamWriter
            Dim ScratchReader As System.IO.StreamReader
            AssemblerProfile = File.AppendText("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            ScratchReader = System.IO.File.OpenText("\ScratchFile.txt")
            Dim S As String
            ' ReadToEnd takes the whole scratch file in one string, so the first WriteLine copies
            ' all of it at once. For example, a file holding the Header line and the Savings line,
            ' each with its terminator, is written as both lines followed by the extra NewLine
            ' that WriteLine adds, which leaves one blank line at the end of the output.
            S = ScratchReader.ReadToEnd()
            While Not S Is Nothing
                AssemblerProfile.WriteLine(S)
                ' After ReadToEnd the reader is already at the end of the stream. This ReadLine
                ' returns Nothing, so the loop ends after a single pass.
                S = ScratchReader.ReadLine
            End While
            ScratchReader.Close()
            AssemblerProfile.Close()
        End If
        ' Only an OK button is offered, so execution goes on to show the result however the user
        ' answers the question in the text.
        MessageBox.Show("Your Profile Has been rendered. View Results?", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        'This is alot like the two that open the text files up just above this. This is somewhat of a hybrid because the same time that
        ' we're reading out the file in this case we're also sending it to be written at the same time.
        Dim re As System.IO.StreamReader
        Dim line As String
        ' totalline starts empty and collects what the loop below reads, with a vbNewLine put in
        ' front of each piece.
        Dim totalline As String = ""
        Try
            re = New System.IO.StreamReader("\LgProfiles\" + Sharelltr + BkSls + "Assembler.txt")
            Do
                ' In Visual Basic, comparing a string to Nothing with = treats Nothing as an empty
                ' string, so the loop ends once ReadToEnd returns an empty string. Trace: the
                ' first pass reads the whole file, text T, giving vbNewLine & T. The second pass
                ' reads an empty string, giving vbNewLine & T & vbNewLine, and then stops. The
                ' shown text therefore begins and ends with a blank line.
                line = re.ReadToEnd
                totalline = totalline & vbNewLine & line
            Loop Until line = Nothing
        Finally
            re.Close()
        End Try
        ' ViewBox.Text now holds the rendered text in memory. When the directory delete at the end
        ' of the handler runs, it removes the Assembler.txt this text came from, so what is shown
        ' can no longer be reread from disk.
        ViewBox.Clear()
        ViewBox.Visible = True
        ViewBox.Text = totalline
        ' Turning off the render button keeps a second render from starting and deleting the tree
        ' while this result is on screen.
        btnTbRend.Enabled = False
        btnRenClose.Visible = True
        '**** Disabled options which should not be available until the user closes the rendering 
        muTools.Enabled = False
        muNew.Enabled = False
        muOpenExtn.Enabled = False
        btnTbOpen.Enabled = False
        btnTbExst.Enabled = False
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        ' Printing is the one action switched on here, together with saving at the end of the
        ' handler. The text being viewed can then be printed or saved while the other menus stay
        ' off.
        btnTbPnt.Enabled = True
        muPrint.Enabled = True
        'Delete the scratchheader file here
        Dim fi48 As System.IO.FileInfo = Nothing
        ' This is the same \ScratchFile.txt path that every missing-section branch and the scratch
        ' copy block used. If the two strings differ, that file stays on disk and its lines
        ' reappear in the next render.
        Dim RootFileName As String = "\ScratchFile.txt"
        fi48 = New System.IO.FileInfo(RootFileName)
        ' FileInfo.Delete does not throw when the file is absent, so this line also succeeds on a
        ' run where every section existed and no scratch file was written.
        fi48.Delete()
        'This is the place where we will add a call to a sub routine that will delete the entire directory so all the other data is gone. This will in a sense hold off
        'The current system in ShareClass where autoincrimentation takes place. Otherwise we're losing them as we change Customer Renderings and such there will be
        'Some strange numbers assigned because the new SharedValue is not being changed and is always moved up based on the function in shareclass.
        If di1.Exists = True Then di1.Delete(True)
        'Lets make the Save Rendering button visible now that the user knows the rendering has been created from their outputted
        'text file.
        btnTbRenSave.Enabled = True
    End Sub
End Class
