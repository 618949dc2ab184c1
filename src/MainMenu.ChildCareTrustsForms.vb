' Two menu handlers on the main form each open one fixed form file by name and show its text in
' ViewBox for editing. Each handler records the name in ShareClass.LGForm and TextBox3, then looks
' it up in FormListBox first and NewFormBox second. A match in FormListBox reads the saved copy
' from a profile folder built from ShareClass.SharedValue and ShareClass.BkSlsh, and shows its
' last write time. A match only in NewFormBox reads the blank template instead. Both paths turn
' off the open, new and tools commands and turn on save, delete and close.
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.IO

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Print is enabled and ShareClass.LGForm is set before any lookup, so both stay set even when
    ''' the file is not found or cannot be read.
    ''' </summary>
    Private Sub muChildCare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muChildCare.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGFileName As String = ("Legal-ChildCare.txt")
        ShareClass.LGForm = LGFileName


        TextBox3.Clear()
        TextBox3.Text = LGFileName
        Dim searchItem As String = LGFileName
        If searchItem <> String.Empty Then
            ' FindStringExact returns -1 when no item matches the whole name, ignoring case. The
            ' profile list is tested first, so a name found in both lists opens the saved copy
            ' rather than the template.
            Dim formIndex As Integer = FormListBox.FindStringExact(searchItem)
            Dim formNew As Integer = NewFormBox.FindStringExact(searchItem)
            If formIndex <> -1 Then

                Dim ReadFormText As String = ""

                Dim SharedBSl As String
                Dim SharedVal As String

                SharedBSl = ShareClass.BkSlsh
                SharedVal = ShareClass.SharedValue

                'watch the path used here - sets design app and may conflict with others.
                Dim sr As System.IO.StreamReader
                Dim line As String

                Try
                    ' The path starts with a backslash, so it resolves from the root of the
                    ' current drive. The ShareClass folder value and separator sit between
                    ' LLOrganizer and the file name.
                    sr = New System.IO.StreamReader("\LLOrganizer\" & SharedVal & SharedBSl & LGFileName)

                    ' The first ReadToEnd returns the whole file. The second returns an empty
                    ' string, which VB treats as equal to Nothing, so the loop ends. The result
                    ' is the file as saved.
                    Do
                        line = sr.ReadToEnd()
                        ReadFormText = ReadFormText & line
                    Loop Until line = Nothing

                Catch ex As Exception
                    ' On a read error the handler shows the message and returns at once. The
                    ' Finally block still closes the reader, and ViewBox and the command states
                    ' keep their earlier values.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not sr Is Nothing Then sr.Close()


                End Try

                ' The date comes from the same path that was just read, so it is the profile
                ' copy's last write time. Only this branch shows a date, and the Date is turned
                ' into text for the message box.
                Dim fileModifiedDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & SharedVal & SharedBSl & LGFileName)
                MessageBox.Show(fileModifiedDate, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ' ViewBox gets the whole file at once. Commands that would open or create another
                ' form are switched off while this one is shown, and Save and Delete are switched
                ' on.
                ViewBox.Text = ReadFormText
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True

            Else
                If searchItem <> String.Empty Then
                    If formNew <> -1 Then

                        Dim LGReadFormText As String = ""

                        'watch the path used here - sets design app and may conflict with others.
                        Dim srLG As System.IO.StreamReader
                        Dim LGline As String

                        Try
                            ' Templates come from a fixed folder under Program Files on the
                            ' current drive, so the ShareClass folder values play no part on this
                            ' path.
                            srLG = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFileName)

                            Do
                                LGline = srLG.ReadToEnd()
                                LGReadFormText = LGReadFormText & LGline
                            Loop Until LGline = Nothing

                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally

                            If Not srLG Is Nothing Then srLG.Close()


                        End Try

                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = LGReadFormText
                        muTools.Enabled = False
                        muNew.Enabled = False
                        muOpenExtn.Enabled = False
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True
                        btnTbSv.Enabled = True
                        muSave.Enabled = True

                    Else
                        ' Returning here skips all the button settings below, but the file name is
                        ' already in TextBox3 and ShareClass.LGForm.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' These run after either successful branch and match what the profile branch already
            ' set.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' These lines run on every path except the not-found message. Export and Import end
        ' up off, and Delete and Close end up available.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub

    ''' <summary>
    ''' Follows the same steps as muChildCare_Click for Investments-Trusts.txt. Paths and button
    ''' states are repeated in both handlers, so a change to one needs the same change in the other
    ''' to keep the two menus alike.
    ''' </summary>
    Private Sub muTrusts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muTrusts.Click

        btnTbPnt.Enabled = True
        muPrint.Enabled = True

        Dim LGFileName As String = ("Investments-Trusts.txt")
        ShareClass.LGForm = LGFileName


        TextBox3.Clear()
        TextBox3.Text = LGFileName
        Dim searchItem As String = LGFileName
        If searchItem <> String.Empty Then
            ' As in the child care handler, the profile list wins over the template list when both
            ' hold the name.
            Dim formIndex As Integer = FormListBox.FindStringExact(searchItem)
            Dim formNew As Integer = NewFormBox.FindStringExact(searchItem)
            If formIndex <> -1 Then

                Dim ReadFormText As String = ""

                Dim SharedBSl As String
                Dim SharedVal As String

                SharedBSl = ShareClass.BkSlsh
                SharedVal = ShareClass.SharedValue

                'watch the path used here - sets design app and may conflict with others.
                Dim sr As System.IO.StreamReader
                Dim line As String

                Try
                    ' Reads the saved profile copy of the trusts form from the folder built from
                    ' ShareClass.SharedValue and ShareClass.BkSlsh.
                    sr = New System.IO.StreamReader("\LLOrganizer\" & SharedVal & SharedBSl & LGFileName)

                    Do
                        line = sr.ReadToEnd()
                        ReadFormText = ReadFormText & line
                    Loop Until line = Nothing

                Catch ex As Exception
                    ' A failed open or read returns before ViewBox or any command state changes.
                    ' Print stays enabled from the start of the handler.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                    If Not sr Is Nothing Then sr.Close()


                End Try

                ' Shown only for a saved profile copy, never for a template.
                Dim fileModifiedDate As Date = System.IO.File.GetLastWriteTime("\LLOrganizer\" & SharedVal & SharedBSl & LGFileName)
                MessageBox.Show(fileModifiedDate, "Last Update", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ViewBox.Clear()
                ViewBox.Visible = True
                ViewBox.Text = ReadFormText
                muTools.Enabled = False
                muNew.Enabled = False
                muOpenExtn.Enabled = False
                btnTbOpen.Enabled = False
                btnTbExst.Enabled = False
                btnLgClose.Visible = True
                btnTbSv.Enabled = True
                muSave.Enabled = True
                btnTbExp.Enabled = False
                btnTbImp.Enabled = False
                btnTbDel.Enabled = True

            Else
                If searchItem <> String.Empty Then
                    If formNew <> -1 Then

                        Dim LGReadFormText As String = ""

                        'watch the path used here - sets design app and may conflict with others.
                        Dim srLG As System.IO.StreamReader
                        Dim LGline As String

                        Try
                            ' Same template folder as the child care handler. The profile folder
                            ' is not consulted here.
                            srLG = New System.IO.StreamReader("\Program Files\Common Files\LG Templates\" & LGFileName)

                            Do
                                LGline = srLG.ReadToEnd()
                                LGReadFormText = LGReadFormText & LGline
                            Loop Until LGline = Nothing

                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally

                            If Not srLG Is Nothing Then srLG.Close()


                        End Try

                        ViewBox.Clear()
                        ViewBox.Visible = True
                        ViewBox.Text = LGReadFormText
                        muTools.Enabled = False
                        muNew.Enabled = False
                        muOpenExtn.Enabled = False
                        btnTbOpen.Enabled = False
                        btnTbExst.Enabled = False
                        btnLgClose.Visible = True
                        btnTbSv.Enabled = True
                        muSave.Enabled = True

                    Else
                        ' Returning skips the Export, Import, Delete and Close settings at the end
                        ' of the handler.
                        MessageBox.Show("The Life Guard File could not be found. Please create or open an existing Life Line Profile.", "LLO Informer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' Repeats the profile branch's settings so the template branch ends with the same
            ' Export, Import and Delete states.
            btnTbExp.Enabled = False
            btnTbImp.Enabled = False
            btnTbDel.Enabled = True
        End If
        ' These lines run on every path except when neither list holds the name.
        btnTbExp.Enabled = False
        btnTbImp.Enabled = False
        btnTbDel.Enabled = True
        btnLgClose.Visible = True
    End Sub
End Class
