' Shows a message form that loads a fixed plain-text file into its rich text box, closes on OK,
' and passes the check box state to ShareClass.LGCheckMark as one of two fixed strings.
Partial Class LGMessage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub LGMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBox1.Clear()
        ' LoadFile throws if this file is missing or unreadable, and nothing here catches it.
        RichTextBox1.LoadFile("\Program Files\Common Files\Wiz Templates\LGFormInfo.txt", System.Windows.Forms.RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            TextBox1.Text = "CheckBox Checked"
        Else
            TextBox1.Text = "Not Checked"
        End If

        Dim Val As String = TextBox1.Text
        ShareClass.LGCheckMark = Val

    End Sub

End Class
