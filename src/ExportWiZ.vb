' Exports one profile folder from the local \LLOrganizer tree onto a drive the user picks, showing
' one wizard step at a time by switching controls visible or hidden on this single form. Loading
' lists the profile folders. Picking one stores its name in ShareClass.ExportValue and enables
' Next, which swaps the profile list for a list of drive paths read through the Scripting
' FileSystemObject. Picking a drive runs the whole export: it probes the drive, deletes and
' recreates the profile folder there, copies each named .txt file that exists locally, and deletes
' the local profile folder when the .txt counts on both sides match. The steps must run in this
' order, because the export builds every path from the profile name that the first list stored.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.IO

''' <summary>
''' The form keeps no fields of its own. The profile name travels between handlers only through
''' ShareClass.ExportValue, and the chosen drive through ListBox2 and TextBox3.
''' </summary>
Public Class ExportWiZ

    ''' <summary>
    ''' InitializeComponent must run here, before Load or any handler touches the list boxes, labels
    ''' and buttons it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCncl.Click
        ' Cancel closes the form without touching either folder tree. A profile name already
        ' picked stays in ShareClass.ExportValue.
        Me.Close()
    End Sub

    Private Sub ExportWiZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Populate the ListBox1 upon Load
        Dim strPath As String = "\LLOrganizer"
        ' CreateDirectory creates \LLOrganizer at the root of the current drive when it is missing
        ' and returns it either way. The listing below therefore runs even on a first start, where
        ' it finds no profiles and leaves ListBox1 empty.
        Dim dirCreate As IO.DirectoryInfo = IO.Directory.CreateDirectory(strPath)

        ' The list is emptied first, so each load shows only the folders present now.
        ListBox1.Items.Clear()

        Dim arrDc() As IO.DirectoryInfo
        Dim dirPop As IO.DirectoryInfo

        arrDc = dirCreate.GetDirectories()

        For Each dirPop In arrDc

            ' Only the folder name is listed, with no path. That name later forms both the local
            ' source path and the folder name created on the drive, so the two always match.
            ListBox1.Items.Add(dirPop.Name)

        Next

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' SelectedItem is the folder name added at load, so strInit is a bare profile name such as
        ' "Home".
        Dim strInit As String = ListBox1.SelectedItem.ToString

        ' ExportValue is the state shared with the drive handler and btnFinish. The export reads
        ' it to build every source and target path, so it has to be set before the drive list can
        ' be reached.
        ShareClass.ExportValue = strInit

        TextBox1.Text = strInit

        ' This is the only place Next is enabled, so it can only be used once ExportValue holds a
        ' profile name.
        btnNext.Enabled = True

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        ' Next moves to the drive step by visibility alone. The profile controls hide, and the
        ' drive list and pictures show in the same window.
        lblClick.Visible = False
        lblProfS.Visible = False
        lblSelect.Visible = False
        ListBox1.Visible = False
        ListBox2.Visible = True
        PictFloppy.Visible = True
        PictDisc.Visible = True
        Dim MyDriv As Scripting.Drive
        ' The FileSystemObject comes from the COM Scripting library, and its Drives collection
        ' yields one Drive object for each drive the system reports.
        Dim MyFSO As New Scripting.FileSystemObject
        Dim DrvStrng As String
        Dim MyStrng As String = "="
        Dim MyStrngBld As New System.Text.StringBuilder()
        Dim strArr As Char()
        ' String.Split takes a Char array here, so the one-character separator "=" is turned into
        ' an array holding that single character.
        strArr = MyStrng.ToCharArray
        Dim strArray() As String = Nothing
        ' This is the most parts Split will return. With more than 15 drives, the 15th part
        ' holds the rest of the string unsplit.
        Dim IntProcessCount As Integer = 15

        Dim AllDriv As String
        For Each MyDriv In MyFSO.Drives
            ' Each drive's path ("C:" on Windows, a mount's root folder elsewhere) gets the "="
            ' separator. For drives C, D and E this builds "C:=D:=E:=".
            MyStrngBld.Append(MyDriv.Path & "=")
        Next MyDriv

        ' The joined string passes through TextBox2, and AllDriv is read back from its Text, so
        ' the split works on exactly what the box shows.
        TextBox2.Text = MyStrngBld.ToString
        AllDriv = TextBox2.Text

        ' Split on "=" turns the joined string back into separate pieces in drive order, so drive
        ' paths keep their ":" or "/" while the separators go.
        strArray = AllDriv.Split(strArr, IntProcessCount)

        ' Each part Split returned becomes one ListBox2 item, and choosing an item starts the
        ' export.
        For Each DrvStrng In strArray
            ListBox2.Items.Add(DrvStrng)

        Next

        ' Next is disabled because ListBox2 is never cleared. A second click would append every
        ' drive to the list again.
        btnNext.Enabled = False
        lblDrive.Visible = True
        lbInsert.Visible = True
        lbFinish.Visible = True
        lbDrive.Visible = True

    End Sub

    ''' <summary>
    ''' The whole export runs as soon as a drive is selected, with no separate confirm step.
    ''' Each later change of selection runs it again for the same profile, until one completes.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

        ' The label hides and the bar shows as soon as a drive is picked. If the drive probe below
        ' fails, the handler exits and leaves them this way.
        lbTransfer.Visible = False
        ProgressBar1.Visible = True


        Dim bs As String = ShareClass.BkSlsh

        Dim MyProfCol As String = ShareClass.ExportValue
        ' The selected item is the drive path as listed, for example "E:" on Windows or "/" for a
        ' root mount.
        Dim MyDrvCol As String = ListBox2.SelectedItem.ToString

        TextBox3.Text = MyDrvCol
        ' The root folder "/" already ends in the separator that bs adds, and "//" would start a
        ' network path, so the targets are built without it. TextBox3 keeps the drive as chosen.
        MyDrvCol = MyDrvCol.TrimEnd("/"c)

        ' For profile "Home" this is "\LLOrganizer\Home" followed by bs. It is the same folder
        ' that the load step listed.
        Dim strFolder As String = "\LLOrganizer\" & MyProfCol & bs
        Dim dirFolder As New IO.DirectoryInfo(strFolder)

        'Show the Progress Bar while exporting

        ProgressBar1.Step = 1
        ' The maximum counts every .txt file in the local profile folder, but PerformStep runs
        ' only for the named files below that exist. With 45 .txt files of which 40 are named, the
        ' bar stops at 40 of 45. GetFiles needs the folder to exist.
        ProgressBar1.Maximum = dirFolder.GetFiles("*.txt").Length

        'Instantiate a File Object for each file

        Dim FlObjHdr As String = "Header.txt"
        ' Each block builds a local source path, a FileInfo used only to test that the source
        ' exists, and a target path on the drive. With drive "E:" and profile "Home", HdrTarg is
        ' "E:" & bs & "Home" & bs & "Header.txt".
        Dim strHdr As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHdr)
        Dim DcmntHdr As New IO.FileInfo(strHdr)
        Dim HdrTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHdr

        ' A file added to the profile needs both a block here and a matching copy step further
        ' down. Otherwise it is not copied, and the local profile is then kept at the end.
        Dim FlObjBnkng As String = "Banking-Checking.txt"
        Dim strBnkng As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjBnkng)
        Dim DcmntBnkng As New IO.FileInfo(strBnkng)
        Dim BnkngTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjBnkng

        Dim FlObjBnkngSafe As String = "Banking-SafetyDepBox.txt"
        Dim strBnkngSafe As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjBnkngSafe)
        Dim DcmntBnkngSafe As New IO.FileInfo(strBnkngSafe)
        Dim BnkngSafeTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjBnkngSafe

        Dim FlObjBnkngCred As String = "Banking-CreditCard.txt"
        Dim strBnkngCred As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjBnkngCred)
        Dim DcmntBnkngCred As New IO.FileInfo(strBnkngCred)
        Dim BnkngCredTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjBnkngCred

        Dim FlObjBnkngSav As String = "Banking-Savings.txt"
        Dim strBnkngSav As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjBnkngSav)
        Dim DcmntBnkngSav As New IO.FileInfo(strBnkngSav)
        Dim BnkngSavTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjBnkngSav

        Dim FlObjBnkngMisc As String = "Banking-Misc.txt"
        Dim strBnkngMisc As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjBnkngMisc)
        Dim DcmntBnkngMisc As New IO.FileInfo(strBnkngMisc)
        Dim BnkngMiscTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjBnkngMisc

        Dim FlObjBusOwns As String = "Business-Ownerships.txt"
        Dim strBusOwns As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjBusOwns)
        Dim DcmntBusOwns As New IO.FileInfo(strBusOwns)
        Dim BusOwnsTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjBusOwns

        Dim FlObjBusPart As String = "Business-Partnerships.txt"
        Dim strBusPart As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjBusPart)
        Dim DcmntBusPart As New IO.FileInfo(strBusPart)
        Dim BusPartTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjBusPart

        Dim FlObjHouseCell As String = "Household-CellPhone.txt"
        Dim strHouseCell As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHouseCell)
        Dim DcmntHouseCell As New IO.FileInfo(strHouseCell)
        Dim HouseCellTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHouseCell

        Dim FlObjHouseSafe As String = "Household-FireSafe.txt"
        Dim strHouseSafe As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHouseSafe)
        Dim DcmntHouseSafe As New IO.FileInfo(strHouseSafe)
        Dim HouseSafeTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHouseSafe

        Dim FlObjHouseCont As String = "Household-Contracts.txt"
        Dim strHouseCont As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHouseCont)
        Dim DcmntHouseCont As New IO.FileInfo(strHouseCont)
        Dim HouseContTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHouseCont

        Dim FlObjHouseOwn As String = "Household-HomeownersAssns.txt"
        Dim strHouseOwn As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHouseOwn)
        Dim DcmntHouseOwn As New IO.FileInfo(strHouseOwn)
        Dim HouseOwnTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHouseOwn

        Dim FlObjHousePest As String = "Household-PestControl.txt"
        Dim strHousePest As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHousePest)
        Dim DcmntHousePest As New IO.FileInfo(strHousePest)
        Dim HousePestTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHousePest

        Dim FlObjHouseUtil As String = "Household-Utilities.txt"
        Dim strHouseUtil As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHouseUtil)
        Dim DcmntHouseUtil As New IO.FileInfo(strHouseUtil)
        Dim HouseUtilTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHouseUtil

        Dim FlObjHouseSubs As String = "Household-Subscriptions.txt"
        Dim strHouseSubs As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHouseSubs)
        Dim DcmntHouseSubs As New IO.FileInfo(strHouseSubs)
        Dim HouseSubsTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHouseSubs

        Dim FlObjHouseMisc As String = "Household-Misc.txt"
        Dim strHouseMisc As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjHouseMisc)
        Dim DcmntHouseMisc As New IO.FileInfo(strHouseMisc)
        Dim HouseMiscTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjHouseMisc

        Dim FlObjInvReal As String = "Investments-RealEstate.txt"
        Dim strInvReal As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInvReal)
        Dim DcmntInvReal As New IO.FileInfo(strInvReal)
        Dim InvRealTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInvReal

        Dim FlObjInvFin As String = "Investments-Financial.txt"
        Dim strInvFin As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInvFin)
        Dim DcmntInvFin As New IO.FileInfo(strInvFin)
        Dim InvFinTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInvFin

        Dim FlObjInvVal As String = "Investments-Valuables.txt"
        Dim strInvVal As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInvVal)
        Dim DcmntInvVal As New IO.FileInfo(strInvVal)
        Dim InvValTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInvVal

        Dim FlObjInvMisc As String = "Investments-Misc.txt"
        Dim strInvMisc As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInvMisc)
        Dim DcmntInvMisc As New IO.FileInfo(strInvMisc)
        Dim InvMiscTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInvMisc

        Dim FlObjInvTrust As String = "Investments-Trusts.txt"
        Dim strInvTrust As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInvTrust)
        Dim DcmntInvTrust As New IO.FileInfo(strInvTrust)
        Dim InvTrustTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInvTrust

        Dim FlObjInsAuto As String = "Insurance-Auto.txt"
        Dim strInsAuto As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInsAuto)
        Dim DcmntInsAuto As New IO.FileInfo(strInsAuto)
        Dim InsAutoTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInsAuto

        Dim FlObjInsRecr As String = "Insurance-Recreational.txt"
        Dim strInsRecr As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInsRecr)
        Dim DcmntInsRecr As New IO.FileInfo(strInsRecr)
        Dim InsRecrTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInsRecr

        Dim FlObjInsLife As String = "Insurance-Life.txt"
        Dim strInsLife As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInsLife)
        Dim DcmntInsLife As New IO.FileInfo(strInsLife)
        Dim InsLifeTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInsLife

        Dim FlObjInsHome As String = "Insurance-Homeowners.txt"
        Dim strInsHome As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInsHome)
        Dim DcmntInsHome As New IO.FileInfo(strInsHome)
        Dim InsHomeTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInsHome

        Dim FlObjInsMisc As String = "Insurance-Misc.txt"
        Dim strInsMisc As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjInsMisc)
        Dim DcmntInsMisc As New IO.FileInfo(strInsMisc)
        Dim InsMiscTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjInsMisc

        Dim FlObjEmployer As String = "Employment-Employer.txt"
        Dim StrEmployer As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjEmployer)
        Dim DcmntEmployer As New IO.FileInfo(StrEmployer)
        Dim EmployerTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjEmployer

        Dim FlObjEmployBen As String = "Employment-Benefits.txt"
        Dim strEmployBen As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjEmployBen)
        Dim DcmntEmployBen As New IO.FileInfo(strEmployBen)
        Dim EmployBenTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjEmployBen

        Dim FlObjEmployCon As String = "Employment-Contract.txt"
        Dim strEmployCon As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjEmployCon)
        Dim DcmntEmployCon As New IO.FileInfo(strEmployCon)
        Dim EmployConTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjEmployCon

        Dim FlObjEmployMisc As String = "Employment-Misc.txt"
        Dim strEmployMisc As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjEmployMisc)
        Dim DcmntEmployMisc As New IO.FileInfo(strEmployMisc)
        Dim EmployMiscTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjEmployMisc

        Dim FlObjIncmSun As String = "Income-Sundry.txt"
        Dim strIncmSun As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjIncmSun)
        Dim DcmntIncmSun As New IO.FileInfo(strIncmSun)
        Dim IncmSunTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjIncmSun

        Dim FlObjIncmSocSec As String = "Income-SocSec.txt"
        Dim strIncmSocSec As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjIncmSocSec)
        Dim DcmntIncmSocSec As New IO.FileInfo(strIncmSocSec)
        Dim IncmSocSecTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjIncmSocSec

        Dim FlObjLeg As String = "Legal-LifeLine.txt"
        Dim strLeg As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLeg)
        Dim DcmntLeg As New IO.FileInfo(strLeg)
        Dim LegTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLeg

        Dim FlObjLegDiv As String = "Legal-Divorce.txt"
        Dim strLegDv As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLegDiv)
        Dim DcmntLegDv As New IO.FileInfo(strLegDv)
        Dim LegDvTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLegDiv

        Dim FlObjLegTtl As String = "Legal-TitlesDeeds.txt"
        Dim strLegTtl As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLegTtl)
        Dim DcmntLegTtl As New IO.FileInfo(strLegTtl)
        Dim LegTtlTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLegTtl

        Dim FlObjLegPd As String = "Legal-Pending.txt"
        Dim strLegPd As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLegPd)
        Dim DcmntLegPd As New IO.FileInfo(strLegPd)
        Dim LegPdTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLegPd

        Dim FlObjLegCld As String = "Legal-ChildCare.txt"
        Dim strLegCld As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLegCld)
        Dim DcmntLegCld As New IO.FileInfo(strLegCld)
        Dim LegCldTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLegCld

        Dim FlObjLiabMort As String = "Liabilities-Mortgage.txt"
        Dim strLiabMort As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLiabMort)
        Dim DcmntLiabMort As New IO.FileInfo(strLiabMort)
        Dim LiabMortTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLiabMort

        Dim FlObjLiabLegal As String = "Liabilities-Legal.txt"
        Dim strLiabLeg As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLiabLegal)
        Dim DcmntLiabLegal As New IO.FileInfo(strLiabLeg)
        Dim LiabLegalTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLiabLegal

        Dim FlObjLiabLoan As String = "Liabilities-Loans.txt"
        Dim strLiabLoan As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjLiabLoan)
        Dim DcmntLiabLoan As New IO.FileInfo(strLiabLoan)
        Dim LiabLoanTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjLiabLoan

        Dim FlObjMedMed As String = "Medical-Medication.txt"
        Dim strMedMed As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjMedMed)
        Dim DcmntMedMed As New IO.FileInfo(strMedMed)
        Dim MedMedTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjMedMed

        Dim FlObjMedPhy As String = "Medical-Physicians.txt"
        Dim strMedPhy As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjMedPhy)
        Dim DcmntMedPhy As New IO.FileInfo(strMedPhy)
        Dim MedPhyTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjMedPhy

        Dim FlObjMedIns As String = "Medical-Insurance.txt"
        Dim strMedIns As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjMedIns)
        Dim DcmntMedIns As New IO.FileInfo(strMedIns)
        Dim MedInsTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjMedIns

        Dim FlObjMedHop As String = "Medical-Hospital.txt"
        Dim strMedHop As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjMedHop)
        Dim DcmntMedHop As New IO.FileInfo(strMedHop)
        Dim MedHopTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjMedHop

        Dim FlObjPrsnlObit As String = "Personal-Obit.txt"
        Dim strPrsnlObit As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjPrsnlObit)
        Dim DcmntPrsnlObit As New IO.FileInfo(strPrsnlObit)
        Dim PrsnlObitTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjPrsnlObit

        Dim FlObjPrsnlMisc As String = "Personal-Misc.txt"
        Dim strPrsnlMisc As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjPrsnlMisc)
        Dim DcmntPrsnlMisc As New IO.FileInfo(strPrsnlMisc)
        Dim PrsnlMiscTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjPrsnlMisc

        Dim FlObjPrsnlBurial As String = "Personal-Burial.txt"
        Dim strPrsnlBurial As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjPrsnlBurial)
        Dim DcmntPrsnlBurial As New IO.FileInfo(strPrsnlBurial)
        Dim PrsnlBurialTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjPrsnlBurial

        Dim FlObjAffChurch As String = "Affiliations-Church.txt"
        Dim strAffChurch As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjAffChurch)
        Dim DcmntAffChurch As New IO.FileInfo(strAffChurch)
        Dim AffChurchTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjAffChurch

        Dim FlObjAffClub As String = "Affiliations-Clubs.txt"
        Dim strAffClub As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjAffClub)
        Dim DcmntAffClub As New IO.FileInfo(strAffClub)
        Dim AffClubTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjAffClub

        Dim FlObjAffAssn As String = "Affiliations-Assns.txt"
        Dim strAffAssn As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjAffAssn)
        Dim DcmntAffAssn As New IO.FileInfo(strAffAssn)
        Dim AffAssnTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjAffAssn

        Dim FlObjTaxGov As String = "Taxes-Gov.txt"
        Dim strTaxGov As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjTaxGov)
        Dim DcmntTaxGov As New IO.FileInfo(strTaxGov)
        Dim TaxGovTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjTaxGov

        Dim FlObjTaxReal As String = "Taxes-Real.txt"
        Dim strTaxReal As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjTaxReal)
        Dim DcmntTaxReal As New IO.FileInfo(strTaxReal)
        Dim TaxRealTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjTaxReal

        Dim FlObjCntctList As String = "Contact-List.txt"
        Dim strCntctList As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjCntctList)
        Dim DcmntCntctList As New IO.FileInfo(strCntctList)
        Dim CntctListTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjCntctList

        Dim FlObjOthrA As String = "Other-MiscA.txt"
        Dim strOthrA As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjOthrA)
        Dim DcmntOthrA As New IO.FileInfo(strOthrA)
        Dim OthrATarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjOthrA

        Dim FlObjOthrB As String = "Other-MiscB.txt"
        Dim strOthrB As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjOthrB)
        Dim DcmntOthrB As New IO.FileInfo(strOthrB)
        Dim OthrBTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjOthrB

        Dim FlObjOthrC As String = "Other-MiscC.txt"
        Dim strOthrC As String = ("\LLOrganizer\" & MyProfCol & bs & FlObjOthrC)
        Dim DcmntOthrC As New IO.FileInfo(strOthrC)
        Dim OthrCTarg As String = MyDrvCol & bs & MyProfCol & bs & FlObjOthrC

        ' The probe uses TextBox3, which holds the drive as chosen, before trimming.
        ' GetDirectories throws when the drive is missing or not ready. The exit happens before
        ' anything on the drive is deleted, so a failed probe changes nothing there.
        Dim dirPrnt As New IO.DirectoryInfo(TextBox3.Text)

        Try
            dirPrnt.GetDirectories()
        Catch Exprt As Exception
            System.Windows.Forms.MessageBox.Show("Please verify your drive selection and ensure that the recording media is properly installed.", "LLO Advisor", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Asterisk)
            Exit Sub
        End Try

        'Delete the Entire subTree under the Destination Drive/Recording Media 
        Dim DriveProfileFolder As String = MyDrvCol & bs & MyProfCol & bs

        Try
            ' Nothing is deleted when no earlier export left a folder there, and the folder is
            ' then created fresh.
            If IO.Directory.Exists(DriveProfileFolder) Then
                ' The recursive delete removes every file and subfolder under the profile
                ' folder on the drive. A failure is shown in a message box and ends the
                ' export before MkDir and the copies.
                IO.Directory.Delete(DriveProfileFolder, True)
            End If

        Catch Exp As Exception
            ' Only the exception's message is shown. The exit keeps the copies from running
            ' against a folder that may be half deleted.
            MessageBox.Show(Exp.Message)
            Exit Sub
        End Try

        'Recreate the profile folder on the Recording media
        MkDir(DriveProfileFolder)

        'First copy code for each of the files in the source tree
        'The process copies the source Profile files onto the Recording media
        If DcmntHdr.Exists Then
            ' The copies run in a fixed order, and each runs only when its local file exists. A
            ' missing file is skipped and does not step the bar. Overwrite is true, so a file
            ' already at the target does not raise an error.
            IO.File.Copy(strHdr, HdrTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntBnkng.Exists Then
            ' Each copy block must use the source and target strings from its own declaration
            ' block above. Pairing one file's source with another's target would write the wrong
            ' name onto the drive.
            IO.File.Copy(strBnkng, BnkngTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntBnkngSafe.Exists Then
            IO.File.Copy(strBnkngSafe, BnkngSafeTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntBnkngCred.Exists Then
            IO.File.Copy(strBnkngCred, BnkngCredTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntBnkngSav.Exists Then
            IO.File.Copy(strBnkngSav, BnkngSavTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntBnkngMisc.Exists Then
            IO.File.Copy(strBnkngMisc, BnkngMiscTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntBusOwns.Exists Then
            IO.File.Copy(strBusOwns, BusOwnsTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntBusPart.Exists Then
            IO.File.Copy(strBusPart, BusPartTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHouseCell.Exists Then
            IO.File.Copy(strHouseCell, HouseCellTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHouseSafe.Exists Then
            IO.File.Copy(strHouseSafe, HouseSafeTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHouseCont.Exists Then
            IO.File.Copy(strHouseCont, HouseContTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHouseOwn.Exists Then
            IO.File.Copy(strHouseOwn, HouseOwnTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHousePest.Exists Then
            IO.File.Copy(strHousePest, HousePestTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHouseUtil.Exists Then
            IO.File.Copy(strHouseUtil, HouseUtilTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHouseSubs.Exists Then
            IO.File.Copy(strHouseSubs, HouseSubsTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntHouseMisc.Exists Then
            IO.File.Copy(strHouseMisc, HouseMiscTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInvReal.Exists Then
            IO.File.Copy(strInvReal, InvRealTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInvFin.Exists Then
            IO.File.Copy(strInvFin, InvFinTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInvVal.Exists Then
            IO.File.Copy(strInvVal, InvValTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInvMisc.Exists Then
            IO.File.Copy(strInvMisc, InvMiscTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInvTrust.Exists Then
            IO.File.Copy(strInvTrust, InvTrustTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInsAuto.Exists Then
            IO.File.Copy(strInsAuto, InsAutoTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInsRecr.Exists Then
            IO.File.Copy(strInsRecr, InsRecrTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInsLife.Exists Then
            IO.File.Copy(strInsLife, InsLifeTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInsHome.Exists Then
            IO.File.Copy(strInsHome, InsHomeTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntInsMisc.Exists Then
            IO.File.Copy(strInsMisc, InsMiscTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntEmployer.Exists Then
            ' StrEmployer differs from the other source names only in case. Visual Basic names are
            ' case-insensitive, so it is the variable declared with the Employer block.
            IO.File.Copy(StrEmployer, EmployerTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntEmployBen.Exists Then
            IO.File.Copy(strEmployBen, EmployBenTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntEmployCon.Exists Then
            IO.File.Copy(strEmployCon, EmployConTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntEmployMisc.Exists Then
            IO.File.Copy(strEmployMisc, EmployMiscTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntIncmSun.Exists Then
            IO.File.Copy(strIncmSun, IncmSunTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntIncmSocSec.Exists Then
            IO.File.Copy(strIncmSocSec, IncmSocSecTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLeg.Exists Then
            IO.File.Copy(strLeg, LegTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLegDv.Exists Then
            IO.File.Copy(strLegDv, LegDvTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLegTtl.Exists Then
            IO.File.Copy(strLegTtl, LegTtlTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLegPd.Exists Then
            IO.File.Copy(strLegPd, LegPdTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLegCld.Exists Then
            IO.File.Copy(strLegCld, LegCldTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLiabMort.Exists Then
            IO.File.Copy(strLiabMort, LiabMortTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLiabLegal.Exists Then
            ' strLiabLeg is the source path declared with FlObjLiabLegal, so the pair still refers
            ' to Liabilities-Legal.txt.
            IO.File.Copy(strLiabLeg, LiabLegalTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntLiabLoan.Exists Then
            IO.File.Copy(strLiabLoan, LiabLoanTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntMedMed.Exists Then
            IO.File.Copy(strMedMed, MedMedTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntMedPhy.Exists Then
            IO.File.Copy(strMedPhy, MedPhyTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntMedIns.Exists Then
            IO.File.Copy(strMedIns, MedInsTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntMedHop.Exists Then
            IO.File.Copy(strMedHop, MedHopTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntPrsnlObit.Exists Then
            IO.File.Copy(strPrsnlObit, PrsnlObitTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntPrsnlMisc.Exists Then
            IO.File.Copy(strPrsnlMisc, PrsnlMiscTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntPrsnlBurial.Exists Then
            IO.File.Copy(strPrsnlBurial, PrsnlBurialTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntAffChurch.Exists Then
            IO.File.Copy(strAffChurch, AffChurchTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntAffClub.Exists Then
            IO.File.Copy(strAffClub, AffClubTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntAffAssn.Exists Then
            IO.File.Copy(strAffAssn, AffAssnTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntTaxGov.Exists Then
            IO.File.Copy(strTaxGov, TaxGovTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntTaxReal.Exists Then
            IO.File.Copy(strTaxReal, TaxRealTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntCntctList.Exists Then
            IO.File.Copy(strCntctList, CntctListTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntOthrA.Exists Then
            IO.File.Copy(strOthrA, OthrATarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntOthrB.Exists Then
            IO.File.Copy(strOthrB, OthrBTarg, True)
            ProgressBar1.PerformStep()
        End If

        If DcmntOthrC.Exists Then
            ' After this last copy, the drive folder holds only the named files that existed
            ' locally, because the folder was emptied before the copies.
            IO.File.Copy(strOthrC, OthrCTarg, True)
            ProgressBar1.PerformStep()
        End If

        ' The same root-relative \LLOrganizer folder the load step listed, on the current drive.
        Dim DirFols As New IO.DirectoryInfo("\LLOrganizer\")

        'Create the export source folder if it doesn't exist
        If DirFols.Exists = False Then
            DirFols.Create()
        End If

        'Create the SubDirectory used as Source for Export if it doesn't exist
        Dim DirLoadSrc As IO.DirectoryInfo = DirFols.CreateSubdirectory(MyProfCol)
        'Create the export source folder if it doesn't exist
        If DirFols.Exists = False Then
            DirFols.Create()
        End If

        ' CreateSubdirectory creates the profile folder when it is missing, so it exists at
        ' this point. The delete below removes it only when the drive holds a copy of each of
        ' its .txt files.
        Try
            ' Only the numbers of .txt files are compared, not their names. With 40 local files
            ' and 40 copied, the local folder is deleted. With 41 local files, one of them not
            ' named in the blocks above, only 40 reach the drive and the local folder is kept.
            If DirLoadSrc.Exists AndAlso DirLoadSrc.GetFiles("*.txt").Length = New IO.DirectoryInfo(DriveProfileFolder).GetFiles("*.txt").Length Then

                ' Removes the local profile folder with everything in it. A failure only shows
                ' its message.
                DirLoadSrc.Delete(True)
            End If

        Catch Exp1 As Exception
            ' A failed delete shows its message, and the handler still goes on to report the
            ' export as complete.
            MessageBox.Show(Exp1.Message)
        End Try

        TextBox1.Clear()
        ' This text is set whenever the handler reaches this point, whether or not the local
        ' folder was removed.
        TextBox1.Text = "Profile Export Complete"
        ' The local profile may be gone now, so the drive list takes no further choice.
        ListBox2.Enabled = False


        ' Next is hidden and Finish shown, so the only ways forward are Finish or Cancel.
        btnNext.Visible = False
        btnFinish.Visible = True

    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click

        ' Finish puts the bar and label back to their state before a drive was chosen, then closes
        ' the form. ExportValue still holds the exported profile name afterwards.
        ProgressBar1.Visible = False
        lbTransfer.Visible = True


        Dim MyProfRet As String = ShareClass.ExportValue
        ' Closing ends the wizard. Neither folder tree is touched after this point.
        Me.Close()

    End Sub

End Class
