' Defines the application's main window and its entry point: the shared Main sets up a
' single-threaded apartment and runs a message loop around a new instance until that window
' closes. The constructor relies on InitializeComponent to build the controls declared in the
' designer region, and Dispose tears down the components container when the form is released. The
' form holds print settings, the text to print and the print font as state shared by every
' printing step.
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Drawing.Design
Imports System.Drawing

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Calls MyBase.New first so the Form base is ready before any control is built. Every designer
    ''' field stays Nothing until InitializeComponent returns, so any code that touches those fields
    ''' must come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is True the call comes from Dispose() and managed objects may be
        ' released. When it is False the call comes from the finalizer, where other managed
        ' objects may already be gone and must not be touched.
        If disposing Then
            ' The components container can be Nothing if no component that needs it was created.
            ' This guard avoids a NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both the disposing and the finalizer path, so the window handle and child
        ' controls are released either way.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses. Assigning a new
    ''' object to one of these fields moves those handlers to the new object. Friend makes the
    ''' fields reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The type must be fully qualified here: inside this class, a bare MainMenu would resolve to
    ''' the form class itself, not to the Windows Forms menu type.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents muFile As System.Windows.Forms.MenuItem
    Friend WithEvents muNew As System.Windows.Forms.MenuItem
    Friend WithEvents muTools As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The toolbar is the older ToolBar control. The btnTb fields below are ordinary Button
    ''' controls, not ToolBarButton items, so each one raises its own Click event.
    ''' </summary>
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents btnTbOpen As System.Windows.Forms.Button
    Friend WithEvents btnTbExst As System.Windows.Forms.Button
    Friend WithEvents btnTbSv As System.Windows.Forms.Button
    Friend WithEvents btnTbPnt As System.Windows.Forms.Button
    Friend WithEvents btnTbImp As System.Windows.Forms.Button
    Friend WithEvents btnTbExp As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbPic1 As System.Windows.Forms.Label
    Friend WithEvents lbpic2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lbTB1 As System.Windows.Forms.Label
    Friend WithEvents lbTb2 As System.Windows.Forms.Label
    Friend WithEvents btnTbRend As System.Windows.Forms.Button
    Friend WithEvents muOpenExtn As System.Windows.Forms.MenuItem
    Friend WithEvents muBnkChck As System.Windows.Forms.MenuItem
    Friend WithEvents ViewBox As System.Windows.Forms.TextBox
    Friend WithEvents MuBanking As System.Windows.Forms.MenuItem
    Friend WithEvents muEmpMisc As System.Windows.Forms.MenuItem
    Friend WithEvents muInvstRealE As System.Windows.Forms.MenuItem
    Friend WithEvents muInvst As System.Windows.Forms.MenuItem
    Friend WithEvents muBKMisc As System.Windows.Forms.MenuItem
    Friend WithEvents muEmpContract As System.Windows.Forms.MenuItem
    Friend WithEvents muPers As System.Windows.Forms.MenuItem
    Friend WithEvents muPersOb As System.Windows.Forms.MenuItem
    Friend WithEvents muBnkSav As System.Windows.Forms.MenuItem
    Friend WithEvents muInvstVal As System.Windows.Forms.MenuItem
    Friend WithEvents muLiab As System.Windows.Forms.MenuItem
    Friend WithEvents muLiabMort As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents muOther As System.Windows.Forms.MenuItem
    Friend WithEvents muBenefits As System.Windows.Forms.MenuItem
    Friend WithEvents muOtherMscA As System.Windows.Forms.MenuItem
    Friend WithEvents muEmployer As System.Windows.Forms.MenuItem
    Friend WithEvents muOtherMscB As System.Windows.Forms.MenuItem
    Friend WithEvents muOtherMscC As System.Windows.Forms.MenuItem
    Friend WithEvents muEmployment As System.Windows.Forms.MenuItem
    Friend WithEvents muIns As System.Windows.Forms.MenuItem
    Friend WithEvents muFireSafe As System.Windows.Forms.MenuItem
    Friend WithEvents muLLOWeb As System.Windows.Forms.MenuItem
    Friend WithEvents muInsAuto As System.Windows.Forms.MenuItem
    Friend WithEvents MuMedHosp As System.Windows.Forms.MenuItem
    Friend WithEvents muCreditCard As System.Windows.Forms.MenuItem
    Friend WithEvents muSafetyDepBox As System.Windows.Forms.MenuItem
    Friend WithEvents muCellPhone As System.Windows.Forms.MenuItem
    Friend WithEvents muInsRec As System.Windows.Forms.MenuItem
    Friend WithEvents muInvstMisc As System.Windows.Forms.MenuItem
    Friend WithEvents muInsurance As System.Windows.Forms.MenuItem
    Friend WithEvents muPhysicians As System.Windows.Forms.MenuItem
    Friend WithEvents muMedication As System.Windows.Forms.MenuItem
    Friend WithEvents muMedical As System.Windows.Forms.MenuItem
    Friend WithEvents muHsldSubsc As System.Windows.Forms.MenuItem
    Friend WithEvents muHsldPestCon As System.Windows.Forms.MenuItem
    Friend WithEvents muPersMisc As System.Windows.Forms.MenuItem
    Friend WithEvents muAbout As System.Windows.Forms.MenuItem
    Friend WithEvents muAffl As System.Windows.Forms.MenuItem
    Friend WithEvents muAfflChurch As System.Windows.Forms.MenuItem
    Friend WithEvents muSearch As System.Windows.Forms.MenuItem
    Friend WithEvents muIndex As System.Windows.Forms.MenuItem
    Friend WithEvents muTOC As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A HelpProvider lets controls show help through F1 once the provider's help settings are set
    ''' on those controls.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents muHeader As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each ToolTip instance keeps its own timing and display settings, so the numbered tooltips
    ''' can behave differently from one another.
    ''' </summary>
    Friend WithEvents ToolTip11 As System.Windows.Forms.ToolTip
    Friend WithEvents muAfflClubs As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip10 As System.Windows.Forms.ToolTip
    Friend WithEvents muAfflAssns As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip9 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' These dialogs are modal; ShowDialog returns a DialogResult that the caller must check before
    ''' using the chosen file name or printer.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolTip8 As System.Windows.Forms.ToolTip
    Friend WithEvents btnTbRenSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip7 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRenClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip6 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip5 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip4 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents muPrint As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declared WithEvents so a handler can subscribe to PrintPage. In that event the page is drawn
    ''' and HasMorePages decides whether another page follows.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnTbDel As System.Windows.Forms.Button
    Friend WithEvents muSave As System.Windows.Forms.MenuItem
    Friend WithEvents btnLgClose As System.Windows.Forms.Button
    Friend WithEvents muExit As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Both list boxes are plain ListBox controls. Their items are objects, and the list shows each
    ''' item through ToString.
    ''' </summary>
    Friend WithEvents NewFormBox As System.Windows.Forms.ListBox
    Friend WithEvents FormListBox As System.Windows.Forms.ListBox
    Friend WithEvents muPersBurial As System.Windows.Forms.MenuItem
    Friend WithEvents muInsHomOwnrs As System.Windows.Forms.MenuItem
    Friend WithEvents muInsMisc As System.Windows.Forms.MenuItem
    Friend WithEvents muLgl As System.Windows.Forms.MenuItem
    Friend WithEvents muLglDiv As System.Windows.Forms.MenuItem
    Friend WithEvents muLglPnd As System.Windows.Forms.MenuItem
    Friend WithEvents muLglTDs As System.Windows.Forms.MenuItem
    Friend WithEvents muContracts As System.Windows.Forms.MenuItem
    Friend WithEvents muBus As System.Windows.Forms.MenuItem
    Friend WithEvents muBusOwn As System.Windows.Forms.MenuItem
    Friend WithEvents muBusPart As System.Windows.Forms.MenuItem
    Friend WithEvents muHsldHOAs As System.Windows.Forms.MenuItem
    Friend WithEvents muHsldUtil As System.Windows.Forms.MenuItem
    Friend WithEvents muHsldMisc As System.Windows.Forms.MenuItem
    Friend WithEvents muLiabLns As System.Windows.Forms.MenuItem
    Friend WithEvents muTax As System.Windows.Forms.MenuItem
    Friend WithEvents muTaxGov As System.Windows.Forms.MenuItem
    Friend WithEvents muLiabLeg As System.Windows.Forms.MenuItem
    Friend WithEvents muTaxReal As System.Windows.Forms.MenuItem
    Friend WithEvents muInc As System.Windows.Forms.MenuItem
    Friend WithEvents muIncSun As System.Windows.Forms.MenuItem
    Friend WithEvents muIncSocSec As System.Windows.Forms.MenuItem
    Friend WithEvents mulglLifeLine As System.Windows.Forms.MenuItem
    Friend WithEvents muInsLife As System.Windows.Forms.MenuItem
    Friend WithEvents muHsld As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents muHelp As System.Windows.Forms.MenuItem
    Friend WithEvents muInvFin As System.Windows.Forms.MenuItem
    Friend WithEvents muDelProWiZ As System.Windows.Forms.MenuItem
    Friend WithEvents muChildCare As System.Windows.Forms.MenuItem
    Friend WithEvents muTrusts As System.Windows.Forms.MenuItem
    Friend WithEvents muContactL As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' A new PageSettings starts from the default printer's settings. Keeping it in a field lets
    ''' margins and paper choices carry over between print runs while this form is alive.
    ''' </summary>
    Private PrintPageSettings As New System.Drawing.Printing.PageSettings
    ''' <summary>
    ''' Starts as Nothing, so any code that reads it before it is assigned must allow for a null
    ''' string.
    ''' </summary>
    Private StringToPrint As String
    ''' <summary>
    ''' The size 10 is in points, the default GraphicsUnit. If Arial is not installed, GDI+
    ''' substitutes another font rather than failing.
    ''' </summary>
    Private PrintFont As New System.Drawing.Font("Arial", 10)

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for OLE-based features such as the
    ''' clipboard, drag-and-drop and common dialogs. The underscore continues the line so the
    ''' attribute applies to Main.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Shows the form and pumps messages until the form closes. Run then returns and Main ends,
        ' which ends the process.
        Application.Run(New MainMenu())
    End Sub

End Class
