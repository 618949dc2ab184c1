Option Explicit On 

Imports System
Imports System.IO
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ControlChars
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainMenu))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.muFile = New System.Windows.Forms.MenuItem
        Me.muNew = New System.Windows.Forms.MenuItem
        Me.muOpenExtn = New System.Windows.Forms.MenuItem
        Me.muSave = New System.Windows.Forms.MenuItem
        Me.muPrint = New System.Windows.Forms.MenuItem
        Me.muDelProWiZ = New System.Windows.Forms.MenuItem
        Me.muExit = New System.Windows.Forms.MenuItem
        Me.muTools = New System.Windows.Forms.MenuItem
        Me.muHeader = New System.Windows.Forms.MenuItem
        Me.MuBanking = New System.Windows.Forms.MenuItem
        Me.muBnkChck = New System.Windows.Forms.MenuItem
        Me.muSafetyDepBox = New System.Windows.Forms.MenuItem
        Me.muCreditCard = New System.Windows.Forms.MenuItem
        Me.muBnkSav = New System.Windows.Forms.MenuItem
        Me.muBKMisc = New System.Windows.Forms.MenuItem
        Me.muBus = New System.Windows.Forms.MenuItem
        Me.muBusOwn = New System.Windows.Forms.MenuItem
        Me.muBusPart = New System.Windows.Forms.MenuItem
        Me.muEmployment = New System.Windows.Forms.MenuItem
        Me.muEmployer = New System.Windows.Forms.MenuItem
        Me.muBenefits = New System.Windows.Forms.MenuItem
        Me.muEmpContract = New System.Windows.Forms.MenuItem
        Me.muEmpMisc = New System.Windows.Forms.MenuItem
        Me.muHsld = New System.Windows.Forms.MenuItem
        Me.muCellPhone = New System.Windows.Forms.MenuItem
        Me.muContracts = New System.Windows.Forms.MenuItem
        Me.muHsldHOAs = New System.Windows.Forms.MenuItem
        Me.muFireSafe = New System.Windows.Forms.MenuItem
        Me.muHsldPestCon = New System.Windows.Forms.MenuItem
        Me.muHsldSubsc = New System.Windows.Forms.MenuItem
        Me.muHsldUtil = New System.Windows.Forms.MenuItem
        Me.muHsldMisc = New System.Windows.Forms.MenuItem
        Me.muInvst = New System.Windows.Forms.MenuItem
        Me.muInvstRealE = New System.Windows.Forms.MenuItem
        Me.muInvFin = New System.Windows.Forms.MenuItem
        Me.muInvstVal = New System.Windows.Forms.MenuItem
        Me.muInvstMisc = New System.Windows.Forms.MenuItem
        Me.muTrusts = New System.Windows.Forms.MenuItem
        Me.muIns = New System.Windows.Forms.MenuItem
        Me.muInsAuto = New System.Windows.Forms.MenuItem
        Me.muInsHomOwnrs = New System.Windows.Forms.MenuItem
        Me.muInsRec = New System.Windows.Forms.MenuItem
        Me.muInsLife = New System.Windows.Forms.MenuItem
        Me.muInsMisc = New System.Windows.Forms.MenuItem
        Me.muInc = New System.Windows.Forms.MenuItem
        Me.muIncSun = New System.Windows.Forms.MenuItem
        Me.muIncSocSec = New System.Windows.Forms.MenuItem
        Me.muLgl = New System.Windows.Forms.MenuItem
        Me.mulglLifeLine = New System.Windows.Forms.MenuItem
        Me.muLglDiv = New System.Windows.Forms.MenuItem
        Me.muLglPnd = New System.Windows.Forms.MenuItem
        Me.muLglTDs = New System.Windows.Forms.MenuItem
        Me.muChildCare = New System.Windows.Forms.MenuItem
        Me.muLiab = New System.Windows.Forms.MenuItem
        Me.muLiabMort = New System.Windows.Forms.MenuItem
        Me.muLiabLeg = New System.Windows.Forms.MenuItem
        Me.muLiabLns = New System.Windows.Forms.MenuItem
        Me.muMedical = New System.Windows.Forms.MenuItem
        Me.muMedication = New System.Windows.Forms.MenuItem
        Me.muPhysicians = New System.Windows.Forms.MenuItem
        Me.muInsurance = New System.Windows.Forms.MenuItem
        Me.MuMedHosp = New System.Windows.Forms.MenuItem
        Me.muPers = New System.Windows.Forms.MenuItem
        Me.muPersOb = New System.Windows.Forms.MenuItem
        Me.muPersBurial = New System.Windows.Forms.MenuItem
        Me.muPersMisc = New System.Windows.Forms.MenuItem
        Me.muAffl = New System.Windows.Forms.MenuItem
        Me.muAfflChurch = New System.Windows.Forms.MenuItem
        Me.muAfflClubs = New System.Windows.Forms.MenuItem
        Me.muAfflAssns = New System.Windows.Forms.MenuItem
        Me.muTax = New System.Windows.Forms.MenuItem
        Me.muTaxGov = New System.Windows.Forms.MenuItem
        Me.muTaxReal = New System.Windows.Forms.MenuItem
        Me.muContactL = New System.Windows.Forms.MenuItem
        Me.muOther = New System.Windows.Forms.MenuItem
        Me.muOtherMscA = New System.Windows.Forms.MenuItem
        Me.muOtherMscB = New System.Windows.Forms.MenuItem
        Me.muOtherMscC = New System.Windows.Forms.MenuItem
        Me.muHelp = New System.Windows.Forms.MenuItem
        Me.muTOC = New System.Windows.Forms.MenuItem
        Me.muIndex = New System.Windows.Forms.MenuItem
        Me.muSearch = New System.Windows.Forms.MenuItem
        Me.muAbout = New System.Windows.Forms.MenuItem
        Me.muLLOWeb = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.btnTbOpen = New System.Windows.Forms.Button
        Me.btnTbExst = New System.Windows.Forms.Button
        Me.btnTbSv = New System.Windows.Forms.Button
        Me.btnTbPnt = New System.Windows.Forms.Button
        Me.btnTbImp = New System.Windows.Forms.Button
        Me.btnTbExp = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbPic1 = New System.Windows.Forms.Label
        Me.btnTbDel = New System.Windows.Forms.Button
        Me.lbpic2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lbTB1 = New System.Windows.Forms.Label
        Me.lbTb2 = New System.Windows.Forms.Label
        Me.btnTbRend = New System.Windows.Forms.Button
        Me.ViewBox = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.FormListBox = New System.Windows.Forms.ListBox
        Me.NewFormBox = New System.Windows.Forms.ListBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.btnLgClose = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip4 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip5 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip6 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRenClose = New System.Windows.Forms.Button
        Me.ToolTip7 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnTbRenSave = New System.Windows.Forms.Button
        Me.ToolTip8 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip9 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip10 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip11 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muFile, Me.muTools, Me.muHelp})
        '
        'muFile
        '
        Me.muFile.Index = 0
        Me.muFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muNew, Me.muOpenExtn, Me.muSave, Me.muPrint, Me.muDelProWiZ, Me.muExit})
        Me.muFile.Text = "File"
        '
        'muNew
        '
        Me.muNew.Index = 0
        Me.muNew.Text = "New"
        '
        'muOpenExtn
        '
        Me.muOpenExtn.Index = 1
        Me.muOpenExtn.Text = "Open Existing"
        '
        'muSave
        '
        Me.muSave.Enabled = False
        Me.muSave.Index = 2
        Me.muSave.Text = "Save"
        '
        'muPrint
        '
        Me.muPrint.Enabled = False
        Me.muPrint.Index = 3
        Me.muPrint.Text = "Print"
        '
        'muDelProWiZ
        '
        Me.muDelProWiZ.Index = 4
        Me.muDelProWiZ.Text = "Delete Profile Wizard"
        '
        'muExit
        '
        Me.muExit.Index = 5
        Me.muExit.Text = "Exit"
        '
        'muTools
        '
        Me.muTools.Index = 1
        Me.muTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muHeader, Me.MuBanking, Me.muBus, Me.muEmployment, Me.muHsld, Me.muInvst, Me.muIns, Me.muInc, Me.muLgl, Me.muLiab, Me.muMedical, Me.muPers, Me.muAffl, Me.muTax, Me.muContactL, Me.muOther})
        Me.muTools.Text = "LG Tools"
        '
        'muHeader
        '
        Me.muHeader.Index = 0
        Me.muHeader.Text = "Header"
        '
        'MuBanking
        '
        Me.MuBanking.Index = 1
        Me.MuBanking.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muBnkChck, Me.muSafetyDepBox, Me.muCreditCard, Me.muBnkSav, Me.muBKMisc})
        Me.MuBanking.Text = "Banking"
        '
        'muBnkChck
        '
        Me.muBnkChck.Index = 0
        Me.muBnkChck.Text = "Checking"
        '
        'muSafetyDepBox
        '
        Me.muSafetyDepBox.Index = 1
        Me.muSafetyDepBox.Text = "Safety Deposit Box"
        '
        'muCreditCard
        '
        Me.muCreditCard.Index = 2
        Me.muCreditCard.Text = "Credit/Debit Cards"
        '
        'muBnkSav
        '
        Me.muBnkSav.Index = 3
        Me.muBnkSav.Text = "Savings"
        '
        'muBKMisc
        '
        Me.muBKMisc.Index = 4
        Me.muBKMisc.Text = "Miscellaneous"
        '
        'muBus
        '
        Me.muBus.Index = 2
        Me.muBus.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muBusOwn, Me.muBusPart})
        Me.muBus.Text = "Business"
        '
        'muBusOwn
        '
        Me.muBusOwn.Index = 0
        Me.muBusOwn.Text = "Ownerships"
        '
        'muBusPart
        '
        Me.muBusPart.Index = 1
        Me.muBusPart.Text = "Partnerships"
        '
        'muEmployment
        '
        Me.muEmployment.Index = 3
        Me.muEmployment.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muEmployer, Me.muBenefits, Me.muEmpContract, Me.muEmpMisc})
        Me.muEmployment.Text = "Employment"
        '
        'muEmployer
        '
        Me.muEmployer.Index = 0
        Me.muEmployer.Text = "Employer"
        '
        'muBenefits
        '
        Me.muBenefits.Index = 1
        Me.muBenefits.Text = "Benefits"
        '
        'muEmpContract
        '
        Me.muEmpContract.Index = 2
        Me.muEmpContract.Text = "Contract"
        '
        'muEmpMisc
        '
        Me.muEmpMisc.Index = 3
        Me.muEmpMisc.Text = "Miscellaneous"
        '
        'muHsld
        '
        Me.muHsld.Index = 4
        Me.muHsld.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muCellPhone, Me.muContracts, Me.muHsldHOAs, Me.muFireSafe, Me.muHsldPestCon, Me.muHsldSubsc, Me.muHsldUtil, Me.muHsldMisc})
        Me.muHsld.Text = "Household"
        '
        'muCellPhone
        '
        Me.muCellPhone.Index = 0
        Me.muCellPhone.Text = "CellPhone"
        '
        'muContracts
        '
        Me.muContracts.Index = 1
        Me.muContracts.Text = "Contracts"
        '
        'muHsldHOAs
        '
        Me.muHsldHOAs.Index = 2
        Me.muHsldHOAs.Text = "Homeowners Associations"
        '
        'muFireSafe
        '
        Me.muFireSafe.Index = 3
        Me.muFireSafe.Text = "FireSafe"
        '
        'muHsldPestCon
        '
        Me.muHsldPestCon.Index = 4
        Me.muHsldPestCon.Text = "Pest Control"
        '
        'muHsldSubsc
        '
        Me.muHsldSubsc.Index = 5
        Me.muHsldSubsc.Text = "Subscriptions"
        '
        'muHsldUtil
        '
        Me.muHsldUtil.Index = 6
        Me.muHsldUtil.Text = "Utilities"
        '
        'muHsldMisc
        '
        Me.muHsldMisc.Index = 7
        Me.muHsldMisc.Text = "Miscellaneous"
        '
        'muInvst
        '
        Me.muInvst.Index = 5
        Me.muInvst.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muInvstRealE, Me.muInvFin, Me.muInvstVal, Me.muInvstMisc, Me.muTrusts})
        Me.muInvst.Text = "Investments"
        '
        'muInvstRealE
        '
        Me.muInvstRealE.Index = 0
        Me.muInvstRealE.Text = "Real Estate"
        '
        'muInvFin
        '
        Me.muInvFin.Index = 1
        Me.muInvFin.Text = "Financial"
        '
        'muInvstVal
        '
        Me.muInvstVal.Index = 2
        Me.muInvstVal.Text = "Valuables"
        '
        'muInvstMisc
        '
        Me.muInvstMisc.Index = 3
        Me.muInvstMisc.Text = "Miscellaneous"
        '
        'muTrusts
        '
        Me.muTrusts.Index = 4
        Me.muTrusts.Text = "Trusts"
        '
        'muIns
        '
        Me.muIns.Index = 6
        Me.muIns.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muInsAuto, Me.muInsHomOwnrs, Me.muInsRec, Me.muInsLife, Me.muInsMisc})
        Me.muIns.Text = "Insurance"
        '
        'muInsAuto
        '
        Me.muInsAuto.Index = 0
        Me.muInsAuto.Text = "Auto"
        '
        'muInsHomOwnrs
        '
        Me.muInsHomOwnrs.Index = 1
        Me.muInsHomOwnrs.Text = "Homeowners"
        '
        'muInsRec
        '
        Me.muInsRec.Index = 2
        Me.muInsRec.Text = "Recreational"
        '
        'muInsLife
        '
        Me.muInsLife.Index = 3
        Me.muInsLife.Text = "Life"
        '
        'muInsMisc
        '
        Me.muInsMisc.Index = 4
        Me.muInsMisc.Text = "Miscellaneous"
        '
        'muInc
        '
        Me.muInc.Index = 7
        Me.muInc.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muIncSun, Me.muIncSocSec})
        Me.muInc.Text = "Income"
        '
        'muIncSun
        '
        Me.muIncSun.Index = 0
        Me.muIncSun.Text = "Sundry"
        '
        'muIncSocSec
        '
        Me.muIncSocSec.Index = 1
        Me.muIncSocSec.Text = "Social Security"
        '
        'muLgl
        '
        Me.muLgl.Index = 8
        Me.muLgl.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mulglLifeLine, Me.muLglDiv, Me.muLglPnd, Me.muLglTDs, Me.muChildCare})
        Me.muLgl.Text = "Legal"
        '
        'mulglLifeLine
        '
        Me.mulglLifeLine.Index = 0
        Me.mulglLifeLine.Text = "Life Line"
        '
        'muLglDiv
        '
        Me.muLglDiv.Index = 1
        Me.muLglDiv.Text = "Divorce"
        '
        'muLglPnd
        '
        Me.muLglPnd.Index = 2
        Me.muLglPnd.Text = "Pending Cases"
        '
        'muLglTDs
        '
        Me.muLglTDs.Index = 3
        Me.muLglTDs.Text = "Titles/Deeds"
        '
        'muChildCare
        '
        Me.muChildCare.Index = 4
        Me.muChildCare.Text = "Child Care"
        '
        'muLiab
        '
        Me.muLiab.Index = 9
        Me.muLiab.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muLiabMort, Me.muLiabLeg, Me.muLiabLns})
        Me.muLiab.Text = "Liabilities"
        '
        'muLiabMort
        '
        Me.muLiabMort.Index = 0
        Me.muLiabMort.Text = "Mortgages"
        '
        'muLiabLeg
        '
        Me.muLiabLeg.Index = 1
        Me.muLiabLeg.Text = "Legal"
        '
        'muLiabLns
        '
        Me.muLiabLns.Index = 2
        Me.muLiabLns.Text = "Loans"
        '
        'muMedical
        '
        Me.muMedical.Index = 10
        Me.muMedical.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muMedication, Me.muPhysicians, Me.muInsurance, Me.MuMedHosp})
        Me.muMedical.Text = "Medical"
        '
        'muMedication
        '
        Me.muMedication.Index = 0
        Me.muMedication.Text = "Medication"
        '
        'muPhysicians
        '
        Me.muPhysicians.Index = 1
        Me.muPhysicians.Text = "Physicians"
        '
        'muInsurance
        '
        Me.muInsurance.Index = 2
        Me.muInsurance.Text = "Insurance"
        '
        'MuMedHosp
        '
        Me.MuMedHosp.Index = 3
        Me.MuMedHosp.Text = "Hospital"
        '
        'muPers
        '
        Me.muPers.Index = 11
        Me.muPers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muPersOb, Me.muPersBurial, Me.muPersMisc})
        Me.muPers.Text = "Personal"
        '
        'muPersOb
        '
        Me.muPersOb.Index = 0
        Me.muPersOb.Text = "Obituary"
        '
        'muPersBurial
        '
        Me.muPersBurial.Index = 1
        Me.muPersBurial.Text = "Burial"
        '
        'muPersMisc
        '
        Me.muPersMisc.Index = 2
        Me.muPersMisc.Text = "Miscellaneous"
        '
        'muAffl
        '
        Me.muAffl.Index = 12
        Me.muAffl.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muAfflChurch, Me.muAfflClubs, Me.muAfflAssns})
        Me.muAffl.Text = "Affiliations"
        '
        'muAfflChurch
        '
        Me.muAfflChurch.Index = 0
        Me.muAfflChurch.Text = "Church"
        '
        'muAfflClubs
        '
        Me.muAfflClubs.Index = 1
        Me.muAfflClubs.Text = "Clubs"
        '
        'muAfflAssns
        '
        Me.muAfflAssns.Index = 2
        Me.muAfflAssns.Text = "Associations"
        '
        'muTax
        '
        Me.muTax.Index = 13
        Me.muTax.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muTaxGov, Me.muTaxReal})
        Me.muTax.Text = "Taxes"
        '
        'muTaxGov
        '
        Me.muTaxGov.Index = 0
        Me.muTaxGov.Text = "Government"
        '
        'muTaxReal
        '
        Me.muTaxReal.Index = 1
        Me.muTaxReal.Text = "Real Estate"
        '
        'muContactL
        '
        Me.muContactL.Index = 14
        Me.muContactL.Text = "Contact List"
        '
        'muOther
        '
        Me.muOther.Index = 15
        Me.muOther.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muOtherMscA, Me.muOtherMscB, Me.muOtherMscC})
        Me.muOther.Text = "Other"
        '
        'muOtherMscA
        '
        Me.muOtherMscA.Index = 0
        Me.muOtherMscA.Text = "MiscA"
        '
        'muOtherMscB
        '
        Me.muOtherMscB.Index = 1
        Me.muOtherMscB.Text = "MiscB"
        '
        'muOtherMscC
        '
        Me.muOtherMscC.Index = 2
        Me.muOtherMscC.Text = "MiscC"
        '
        'muHelp
        '
        Me.muHelp.Index = 2
        Me.muHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.muTOC, Me.muIndex, Me.muSearch, Me.muAbout, Me.muLLOWeb})
        Me.muHelp.Text = "Help"
        '
        'muTOC
        '
        Me.muTOC.Index = 0
        Me.muTOC.Text = "Table of Contents"
        '
        'muIndex
        '
        Me.muIndex.Index = 1
        Me.muIndex.Text = "Index"
        '
        'muSearch
        '
        Me.muSearch.Index = 2
        Me.muSearch.Text = "Search"
        '
        'muAbout
        '
        Me.muAbout.Index = 3
        Me.muAbout.Text = "About Life Line Organizer"
        '
        'muLLOWeb
        '
        Me.muLLOWeb.Index = 4
        Me.muLLOWeb.Text = "LLO Web Site"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.AutoSize = False
        Me.ToolBar1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(800, 40)
        Me.ToolBar1.TabIndex = 0
        '
        'btnTbOpen
        '
        Me.btnTbOpen.Image = CType(resources.GetObject("btnTbOpen.Image"), System.Drawing.Image)
        Me.btnTbOpen.Location = New System.Drawing.Point(8, 8)
        Me.btnTbOpen.Name = "btnTbOpen"
        Me.btnTbOpen.Size = New System.Drawing.Size(40, 32)
        Me.btnTbOpen.TabIndex = 1
        Me.ToolTip9.SetToolTip(Me.btnTbOpen, "Create New Profile")
        '
        'btnTbExst
        '
        Me.btnTbExst.Image = CType(resources.GetObject("btnTbExst.Image"), System.Drawing.Image)
        Me.btnTbExst.Location = New System.Drawing.Point(56, 8)
        Me.btnTbExst.Name = "btnTbExst"
        Me.btnTbExst.Size = New System.Drawing.Size(40, 32)
        Me.btnTbExst.TabIndex = 2
        Me.ToolTip9.SetToolTip(Me.btnTbExst, "Open Existing Profile")
        '
        'btnTbSv
        '
        Me.btnTbSv.Enabled = False
        Me.btnTbSv.Image = CType(resources.GetObject("btnTbSv.Image"), System.Drawing.Image)
        Me.btnTbSv.Location = New System.Drawing.Point(104, 8)
        Me.btnTbSv.Name = "btnTbSv"
        Me.btnTbSv.Size = New System.Drawing.Size(32, 32)
        Me.btnTbSv.TabIndex = 3
        Me.ToolTip9.SetToolTip(Me.btnTbSv, "Save")
        '
        'btnTbPnt
        '
        Me.btnTbPnt.Enabled = False
        Me.btnTbPnt.Image = CType(resources.GetObject("btnTbPnt.Image"), System.Drawing.Image)
        Me.btnTbPnt.Location = New System.Drawing.Point(144, 8)
        Me.btnTbPnt.Name = "btnTbPnt"
        Me.btnTbPnt.Size = New System.Drawing.Size(40, 32)
        Me.btnTbPnt.TabIndex = 4
        Me.ToolTip5.SetToolTip(Me.btnTbPnt, "Print")
        '
        'btnTbImp
        '
        Me.btnTbImp.Image = CType(resources.GetObject("btnTbImp.Image"), System.Drawing.Image)
        Me.btnTbImp.Location = New System.Drawing.Point(576, 8)
        Me.btnTbImp.Name = "btnTbImp"
        Me.btnTbImp.Size = New System.Drawing.Size(40, 32)
        Me.btnTbImp.TabIndex = 5
        Me.ToolTip4.SetToolTip(Me.btnTbImp, "Life Line Import Wizard")
        '
        'btnTbExp
        '
        Me.btnTbExp.Image = CType(resources.GetObject("btnTbExp.Image"), System.Drawing.Image)
        Me.btnTbExp.Location = New System.Drawing.Point(624, 8)
        Me.btnTbExp.Name = "btnTbExp"
        Me.btnTbExp.Size = New System.Drawing.Size(40, 32)
        Me.btnTbExp.TabIndex = 6
        Me.ToolTip3.SetToolTip(Me.btnTbExp, "Life Line Export Wizard")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(792, 496)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'lbPic1
        '
        Me.lbPic1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lbPic1.Font = New System.Drawing.Font("TRENDY", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lbPic1.Location = New System.Drawing.Point(296, 120)
        Me.lbPic1.Name = "lbPic1"
        Me.lbPic1.Size = New System.Drawing.Size(272, 40)
        Me.lbPic1.TabIndex = 8
        Me.lbPic1.Text = "Life Line Organizer"
        '
        'btnTbDel
        '
        Me.btnTbDel.Enabled = False
        Me.btnTbDel.Image = CType(resources.GetObject("btnTbDel.Image"), System.Drawing.Image)
        Me.btnTbDel.Location = New System.Drawing.Point(192, 8)
        Me.btnTbDel.Name = "btnTbDel"
        Me.btnTbDel.Size = New System.Drawing.Size(40, 32)
        Me.btnTbDel.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnTbDel, """Delete"" This will completely eliminate the saved version of any LG Form")
        '
        'lbpic2
        '
        Me.lbpic2.Font = New System.Drawing.Font("TRENDY", 8.249999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lbpic2.Location = New System.Drawing.Point(0, 472)
        Me.lbpic2.Name = "lbpic2"
        Me.lbpic2.Size = New System.Drawing.Size(88, 16)
        Me.lbpic2.TabIndex = 10
        Me.lbpic2.Text = "by Elnolix Com"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(304, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(208, 26)
        Me.TextBox1.TabIndex = 11
        Me.TextBox1.Text = ""
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbTB1
        '
        Me.lbTB1.Font = New System.Drawing.Font("TRENDY", 10.0!)
        Me.lbTB1.Location = New System.Drawing.Point(248, 16)
        Me.lbTB1.Name = "lbTB1"
        Me.lbTB1.Size = New System.Drawing.Size(56, 16)
        Me.lbTB1.TabIndex = 12
        Me.lbTB1.Text = "Active"
        '
        'lbTb2
        '
        Me.lbTb2.Font = New System.Drawing.Font("TRENDY", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lbTb2.Location = New System.Drawing.Point(520, 16)
        Me.lbTb2.Name = "lbTb2"
        Me.lbTb2.Size = New System.Drawing.Size(64, 16)
        Me.lbTb2.TabIndex = 13
        Me.lbTb2.Text = "Profile"
        '
        'btnTbRend
        '
        Me.btnTbRend.Image = CType(resources.GetObject("btnTbRend.Image"), System.Drawing.Image)
        Me.btnTbRend.Location = New System.Drawing.Point(672, 8)
        Me.btnTbRend.Name = "btnTbRend"
        Me.btnTbRend.Size = New System.Drawing.Size(40, 32)
        Me.btnTbRend.TabIndex = 14
        Me.ToolTip2.SetToolTip(Me.btnTbRend, """Render"" Will compile your active Life Guard forms into a format suitable for pri" & _
        "nting or preservation as a PDF file.")
        '
        'ViewBox
        '
        Me.ViewBox.AcceptsTab = True
        Me.ViewBox.AutoSize = False
        Me.ViewBox.BackColor = System.Drawing.SystemColors.Info
        Me.ViewBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewBox.Location = New System.Drawing.Point(0, 48)
        Me.ViewBox.Multiline = True
        Me.ViewBox.Name = "ViewBox"
        Me.ViewBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ViewBox.Size = New System.Drawing.Size(792, 504)
        Me.ViewBox.TabIndex = 15
        Me.ViewBox.Text = ""
        Me.ViewBox.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(16, 352)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(256, 20)
        Me.TextBox2.TabIndex = 18
        Me.TextBox2.Text = "TextBox2"
        Me.TextBox2.Visible = False
        '
        'FormListBox
        '
        Me.FormListBox.Location = New System.Drawing.Point(296, 352)
        Me.FormListBox.Name = "FormListBox"
        Me.FormListBox.Size = New System.Drawing.Size(120, 95)
        Me.FormListBox.TabIndex = 19
        Me.FormListBox.Visible = False
        '
        'NewFormBox
        '
        Me.NewFormBox.Location = New System.Drawing.Point(440, 352)
        Me.NewFormBox.Name = "NewFormBox"
        Me.NewFormBox.Size = New System.Drawing.Size(120, 95)
        Me.NewFormBox.TabIndex = 20
        Me.NewFormBox.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(120, 416)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(160, 20)
        Me.TextBox3.TabIndex = 22
        Me.TextBox3.Text = "TextBox3"
        Me.TextBox3.Visible = False
        '
        'btnLgClose
        '
        Me.btnLgClose.Image = CType(resources.GetObject("btnLgClose.Image"), System.Drawing.Image)
        Me.btnLgClose.Location = New System.Drawing.Point(768, 8)
        Me.btnLgClose.Name = "btnLgClose"
        Me.btnLgClose.Size = New System.Drawing.Size(32, 32)
        Me.btnLgClose.TabIndex = 23
        Me.ToolTip6.SetToolTip(Me.btnLgClose, "LG Close")
        Me.btnLgClose.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSomePages = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 50000
        Me.ToolTip2.InitialDelay = 500
        Me.ToolTip2.ReshowDelay = 100
        '
        'btnRenClose
        '
        Me.btnRenClose.Image = CType(resources.GetObject("btnRenClose.Image"), System.Drawing.Image)
        Me.btnRenClose.Location = New System.Drawing.Point(760, 8)
        Me.btnRenClose.Name = "btnRenClose"
        Me.btnRenClose.Size = New System.Drawing.Size(40, 32)
        Me.btnRenClose.TabIndex = 24
        Me.ToolTip7.SetToolTip(Me.btnRenClose, "Close Render View")
        Me.btnRenClose.Visible = False
        '
        'btnTbRenSave
        '
        Me.btnTbRenSave.Enabled = False
        Me.btnTbRenSave.Image = CType(resources.GetObject("btnTbRenSave.Image"), System.Drawing.Image)
        Me.btnTbRenSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTbRenSave.Location = New System.Drawing.Point(720, 8)
        Me.btnTbRenSave.Name = "btnTbRenSave"
        Me.btnTbRenSave.Size = New System.Drawing.Size(40, 32)
        Me.btnTbRenSave.TabIndex = 25
        Me.ToolTip8.SetToolTip(Me.btnTbRenSave, "Save Rendered Information")
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "txt"
        Me.SaveFileDialog1.FileName = "RenderedFile.txt"
        Me.SaveFileDialog1.Filter = "Text File|*.txt"
        Me.SaveFileDialog1.InitialDirectory = "My Documents"
        Me.SaveFileDialog1.ShowHelp = True
        Me.SaveFileDialog1.Title = "Rendered File Save As"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "\Program Files\Common Files\LLOHelp\LLOHelp.chm"
        '
        'MainMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(800, 557)
        Me.Controls.Add(Me.ViewBox)
        Me.Controls.Add(Me.btnTbRenSave)
        Me.Controls.Add(Me.btnRenClose)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnLgClose)
        Me.Controls.Add(Me.NewFormBox)
        Me.Controls.Add(Me.FormListBox)
        Me.Controls.Add(Me.btnTbRend)
        Me.Controls.Add(Me.lbTb2)
        Me.Controls.Add(Me.lbTB1)
        Me.Controls.Add(Me.lbpic2)
        Me.Controls.Add(Me.btnTbDel)
        Me.Controls.Add(Me.lbPic1)
        Me.Controls.Add(Me.btnTbExp)
        Me.Controls.Add(Me.btnTbImp)
        Me.Controls.Add(Me.btnTbPnt)
        Me.Controls.Add(Me.btnTbSv)
        Me.Controls.Add(Me.btnTbExst)
        Me.Controls.Add(Me.btnTbOpen)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.PictureBox1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "MainMenu"
        Me.Text = "Life Line Organizer"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
