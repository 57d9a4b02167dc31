Imports System.Data.SqlServerCe

Partial Public Class eazyWallet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First counts the checked rows, so nothing is asked when none are checked. After
    ''' confirmation, each checked category is deleted, followed by every entry whose
    ''' entry_category_id is that ID, using a new connection per category. The list is rebuilt at
    ''' the end in every case, including a No answer and errors.
    ''' </summary>
    Private Sub btnCatDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatDel.Click
        Dim i As Integer = 0
        For Each itm As ListViewItem In lstCategory.Items
            If itm.Checked = True Then
                i += 1
            End If
        Next
        If i > 0 Then
            Dim result As DialogResult = MessageBox.Show("This will delete all the entries associated with the selected category. Are you sure?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    For Each itm As ListViewItem In lstCategory.Items
                        If itm.Checked = True Then
                            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
                            cn.Open()
                            Dim qrystr As String = "delete from category where category_id=@id"
                            cmd = New SqlCeCommand(qrystr, cn)
                            cmd.CommandText = qrystr
                            Try
                                ' itm.Text is the category ID that fillCategory put in the first
                                ' column.
                                cmd.Parameters.AddWithValue("@id", CInt(itm.Text))
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                                cn.Close()
                                ' Exit Select leaves the loop too, so the remaining checked
                                ' categories are skipped and the success message is not shown. The
                                ' Finally still disposes cmd first.
                                Exit Select
                            Finally
                                cmd.Dispose()
                            End Try
                            ' Entries are deleted second, so when deleting the category fails, its
                            ' entries are kept.
                            Dim qrystr2 As String = "delete from entry where entry_category_id=@id"
                            cmd = New SqlCeCommand(qrystr2, cn)
                            cmd.CommandText = qrystr2
                            Try
                                cmd.Parameters.AddWithValue("@id", CInt(itm.Text))
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                                cn.Close()
                                Exit Select
                            Finally
                                cmd.Dispose()
                            End Try
                            ' Each category uses its own connection, which is closed here before
                            ' the next checked row is handled.
                            cn.Close()
                        End If
                    Next
                    MessageBox.Show("Deleted selected category.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End Select
        Else
            MessageBox.Show("Select category to delete.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End If
        fillCategory()

    End Sub

    Private Sub mnuPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPassword.Click
        ' getHintQues runs first, so the password and hint fields open filled with the stored
        ' values.
        getHintQues()
        ShowPanel(pnlPass)
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure: password, repeat, match after
    ''' trimming, question, answer. The same button serves both first-time setup and later changes,
    ''' chosen by log_pass.
    ''' </summary>
    Private Sub btnSetPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPass.Click
        If Trim(txtPass.Text) = "" Then
            MessageBox.Show("Password cannot be blank.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        ElseIf Trim(txtRPass.Text) = "" Then
            MessageBox.Show("RePassword cannot be blank.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        ElseIf Trim(txtPass.Text) <> Trim(txtRPass.Text) Then
            MessageBox.Show("Password Mismatch", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        ElseIf Trim(txtQues.Text) = "" Then
            MessageBox.Show("Enter Hint Question.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        ElseIf Trim(txtAns.Text) = "" Then
            MessageBox.Show("Enter Hint Answer.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        Else
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()

            Dim qrystr As String

            If log_pass Then
                ' Login_ID is always 1, so the table keeps a single login row.
                qrystr = "update Login set Login_Password=@pass, Login_Ques=@ques, Login_Ans=@ans where Login_ID=1"
            Else
                qrystr = "insert into Login (Login_ID, Login_Password, Login_Ques, Login_Ans) values (1,@pass,@ques,@ans)"
            End If

            cmd = New SqlCeCommand(qrystr, cn)
            cmd.CommandText = qrystr

            Try
                ' The password goes through sqlsafe and then encode, the same steps btnLogin_Click
                ' applies to what is typed. A password such as a'b is therefore stored as the
                ' cipher of a''b and still matches at login. The question and answer are stored as
                ' plain text.
                cmd.Parameters.AddWithValue("@pass", encode("YOUR_ENCRYPTION_KEY", sqlsafe(txtPass.Text)))
                cmd.Parameters.AddWithValue("@ques", txtQues.Text)
                cmd.Parameters.AddWithValue("@ans", txtAns.Text)

                cmd.ExecuteNonQuery()
                MessageBox.Show("Password Created/Updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' Exit Sub skips the menu and panel changes below, but the Finally still disposes
                ' the command and closes the connection.
                Exit Sub

            Finally
                cmd.Dispose()
                cn.Close()
            End Try

            ' After first-time setup the Login row now exists, so log_pass becomes True and the
            ' user is sent to the login panel with About and Login enabled. When an existing
            ' password is changed, the current panel stays.
            If log_pass = False Then
                log_pass = True
                mnuFile.Enabled = False
                mnuSettings.Enabled = False
                mnuAbout.Enabled = True
                mnuExit.Text = "Login"
                mnuExit.Enabled = True
                txtLpass.Text = ""
                ShowPanel(pnlLogin)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows the forgot-password panel. getHintQues fills lblHintQues and loads hintAns, which
    ''' btnResetPass_Click then checks.
    ''' </summary>
    Private Sub pctFPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctFPass.Click
        mnuFile.Enabled = False
        mnuSettings.Enabled = False
        txtHintAns.Text = ""
        mnuExit.Text = "Login"
        ShowPanel(pnlFPass)
        getHintQues()
    End Sub

    Private Sub btnResetPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetPass.Click
        If Trim(txtHintAns.Text) = "" Then
            MessageBox.Show("Enter Hint Answer.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        ElseIf txtHintAns.Text <> hintAns Then
            MessageBox.Show("Hint answer not correct.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        Else
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()

            Dim qrystr As String = "update Login set Login_Password=@pass where Login_ID=1"

            cmd = New SqlCeCommand(qrystr, cn)
            cmd.CommandText = qrystr

            Try
                ' The reset password goes through encode without sqlsafe. It contains no quote, so
                ' it encrypts the same as when btnLogin_Click passes it through sqlsafe first.
                cmd.Parameters.AddWithValue("@pass", encode("YOUR_ENCRYPTION_KEY", "eazyWallet123"))

                cmd.ExecuteNonQuery()
                MessageBox.Show("Password reset to eazyWallet123. Please change it after you login.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            Finally
                cmd.Dispose()
            End Try

            cn.Close()

            ' The user must now log in with the reset password. The message above asks them to
            ' change it afterwards.
            mnuFile.Enabled = False
            mnuSettings.Enabled = False
            mnuAbout.Enabled = False
            ShowPanel(pnlLogin)

        End If
    End Sub

    ''' <summary>
    ''' Login encrypts the typed text with the same key and steps as btnSetPass_Click, then looks
    ''' for a Login row holding that exact cipher text. Simple3Des makes the cipher text repeatable,
    ''' so nothing is decrypted here.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If Trim(txtLpass.Text) = "" Then
            MessageBox.Show("Enter Password.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()

            Dim qrystr As String = "SELECT * FROM Login where Login_Password=@pass"
            cmd = New SqlCeCommand(qrystr, cn)
            cmd.CommandType = Data.CommandType.Text
            cmd.Parameters.AddWithValue("@pass", encode("YOUR_ENCRYPTION_KEY", sqlsafe(txtLpass.Text)))
            dr = cmd.ExecuteReader()


            If dr.Read Then
                ' A match sets loggedin, enables the menus and turns Login into Exit, which
                ' changes what mnuExit_Click does.
                loggedin = True
                mnuFile.Enabled = True
                mnuSettings.Enabled = True
                mnuAbout.Enabled = True
                mnuExit.Text = "Exit"
                ShowPanel(pnlMain)
            Else
                MessageBox.Show("Incorrect Password.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txtLpass.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dr.Close()
            cmd.Dispose()
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Handles both the menu item and the picture. isupdate False makes btnAdd_Click insert a new
    ''' entry, and the category combo is rebound before the panel opens.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click, pctNew.Click
        isupdate = False
        lblEntry.Text = "New Entry"
        btnAdd.Text = "ADD"
        fillcombo(cmbCat)
        txtTitle.Text = ""
        txtUN.Text = ""
        txtPIN.Text = ""
        txtNotes.Text = ""
        ShowPanel(pnlEntry)
    End Sub

    ''' <summary>
    ''' Opens the generator panel and disables the entry fields and menus, so nothing else can be
    ''' edited until AccPass_Click or cancelPass_Click closes it.
    ''' </summary>
    Private Sub bntGenPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntGenPass.Click
        pnlGenPass1.Visible = True
        txtTitle.Enabled = False
        txtUN.Enabled = False
        txtPIN.Enabled = False
        bntGenPass.Enabled = False
        cmbCat.Enabled = False
        txtNotes.Enabled = False
        mnuFile.Enabled = False
        mnuSettings.Enabled = False
        mnuAbout.Enabled = False
        mnuExit.Enabled = False
    End Sub

    ''' <summary>
    ''' At least one kind must be checked, because GenratePass loops without end when none is
    ''' allowed. The result is kept in genPassword so AccPass_Click can copy it.
    ''' </summary>
    Private Sub genPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles genPass.Click
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False Then
            MessageBox.Show("Check atleast one option to continue.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else
            ' The checkboxes map by position: CheckBox1 to upper case, CheckBox2 to lower case,
            ' CheckBox3 to digits and CheckBox4 to specials.
            genPassword = GenratePass(Convert.ToInt32(NumericUpDown1.Value), CheckBox1.Checked, CheckBox2.Checked, CheckBox3.Checked, CheckBox4.Checked)
            txtGenPass.Text = genPassword
        End If
    End Sub

    ''' <summary>
    ''' Copies whatever genPassword last held into the PIN box. It then resets the generator to
    ''' length 6 with no kinds checked and enables the form again. cancelPass_Click does the same
    ''' reset without copying.
    ''' </summary>
    Private Sub AccPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccPass.Click
        txtPIN.Text = genPassword
        NumericUpDown1.Value = 6
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        txtGenPass.Text = ""
        pnlGenPass1.Visible = False
        txtTitle.Enabled = True
        txtUN.Enabled = True
        txtPIN.Enabled = True
        bntGenPass.Enabled = True
        cmbCat.Enabled = True
        txtNotes.Enabled = True
        mnuFile.Enabled = True
        mnuSettings.Enabled = True
        mnuAbout.Enabled = True
        mnuExit.Enabled = True
    End Sub

    Private Sub cancelPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelPass.Click
        NumericUpDown1.Value = 6
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        txtGenPass.Text = ""
        pnlGenPass1.Visible = False
        txtTitle.Enabled = True
        txtUN.Enabled = True
        txtPIN.Enabled = True
        bntGenPass.Enabled = True
        cmbCat.Enabled = True
        txtNotes.Enabled = True
        mnuFile.Enabled = True
        mnuSettings.Enabled = True
        mnuAbout.Enabled = True
        mnuExit.Enabled = True
    End Sub

    ''' <summary>
    ''' Validation stops at the first empty field. A category SelectedValue below 1 means no
    ''' category row is bound, since IDs start at 1.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Trim(txtTitle.Text) = "" Then
            MessageBox.Show("Enter Title", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf Trim(txtUN.Text) = "" Then
            MessageBox.Show("Enter AC No/Username", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf Trim(txtPIN.Text) = "" Then
            MessageBox.Show("Enter PIN/Password", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf Convert.ToInt32(cmbCat.SelectedValue) < 1 Then
            MessageBox.Show("If category is blank, go to Settings & create a category before you continue.", "Select Category", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        Else
            Dim notes As String
            ' sqlsafe serves only as the empty test here. It returns Nothing for an empty string,
            ' and VB compares Nothing equal to "". The original text is what gets encrypted. Empty
            ' notes are stored as an encrypted single space, so viewing them later shows a space.
            notes = sqlsafe(txtNotes.Text)
            If notes <> "" Then
                notes = encode("YOUR_ENCRYPTION_KEY", txtNotes.Text)
            Else
                notes = encode("YOUR_ENCRYPTION_KEY", " ")
            End If

            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()

            Dim qrystr As String
            ' isupdate chooses the path. False inserts after a duplicate-title check, and True
            ' updates the entry focused in lstView.
            If Not isupdate Then
                Dim qrystr2 As String = "SELECT * FROM Entry where Entry_Title=@title"
                cmd = New SqlCeCommand(qrystr2, cn)
                cmd.CommandType = Data.CommandType.Text
                cmd.Parameters.AddWithValue("@title", txtTitle.Text)
                dr = cmd.ExecuteReader(CommandBehavior.Default)

                If dr.Read Then
                    MessageBox.Show("Entry with this title already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    txtTitle.Text = ""
                    dr.Close()
                    cmd.Dispose()
                    cn.Close()

                Else
                    dr.Close()
                    qrystr = "INSERT INTO Entry (Entry_ID, Entry_Title, Entry_Username, Entry_Password, Entry_Category_Id, Entry_Notes) values (@id,@title,@user,@pass,@cat,@notes)"
                    ' Called before the insert command is built, because getMaxEntry closes cn and
                    ' opens a new one, which the command below must use.
                    Dim newId As Object = getMaxEntry()
                    cmd = New SqlCeCommand(qrystr, cn)
                    cmd.CommandText = qrystr

                    Try
                        cmd.Parameters.AddWithValue("@id", newId)
                        cmd.Parameters.AddWithValue("@title", txtTitle.Text)
                        ' The username, password and notes are stored encrypted. The title stays
                        ' plain text, which the duplicate check and fillEntry's ordering compare
                        ' directly.
                        cmd.Parameters.AddWithValue("@user", encode("YOUR_ENCRYPTION_KEY", txtUN.Text))
                        cmd.Parameters.AddWithValue("@pass", encode("YOUR_ENCRYPTION_KEY", txtPIN.Text))
                        cmd.Parameters.AddWithValue("@cat", Convert.ToInt32(cmbCat.SelectedValue))
                        cmd.Parameters.AddWithValue("@notes", notes)

                        cmd.ExecuteNonQuery()
                        MessageBox.Show("Entry Added.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        txtTitle.Text = ""
                        txtUN.Text = ""
                        txtPIN.Text = ""
                        txtNotes.Text = ""

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)

                    Finally
                        cmd.Dispose()
                    End Try

                    cn.Close()
                End If
            Else
                qrystr = "Update Entry set Entry_Title=@title,Entry_Username=@user,Entry_Password=@pass,Entry_Category_Id=@cat, Entry_Notes =@notes where Entry_ID=@id"
                cmd = New SqlCeCommand(qrystr, cn)
                cmd.CommandText = qrystr

                Try
                    cmd.Parameters.AddWithValue("@title", txtTitle.Text)
                    cmd.Parameters.AddWithValue("@user", encode("YOUR_ENCRYPTION_KEY", txtUN.Text))
                    cmd.Parameters.AddWithValue("@pass", encode("YOUR_ENCRYPTION_KEY", txtPIN.Text))
                    cmd.Parameters.AddWithValue("@cat", Convert.ToInt32(cmbCat.SelectedValue))
                    cmd.Parameters.AddWithValue("@notes", notes)
                    ' The entry ID comes from the first column of the item focused in lstView, so
                    ' an update needs a focused row in the search list.
                    cmd.Parameters.AddWithValue("@id", CInt(lstView.FocusedItem.SubItems(0).Text))

                    cmd.ExecuteNonQuery()
                    MessageBox.Show("Entry Updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                Catch ex As Exception
                    MessageBox.Show(ex.Message)

                Finally
                    ' This runs in Finally, so the form is cleared, isupdate is reset and the
                    ' search panel is shown whether or not the update succeeded. searchEntry is
                    ' then called again with the current search text.
                    isupdate = False
                    txtTitle.Text = ""
                    txtUN.Text = ""
                    txtPIN.Text = ""
                    txtNotes.Text = ""
                    cmd.Dispose()
                    cn.Close()
                    ShowPanel(pnlSearch)
                    lblSUN.Text = ""
                    txtSPass.Text = ""
                    txtSNotes.Text = ""
                    searchEntry(txtSearch.Text)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both the menu item and the picture open quick view. The password box stays hidden, and its
    ''' reveal button stays disabled, until btnView_Click loads an entry.
    ''' </summary>
    Private Sub mnuQuickView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuickView.Click, pctView.Click
        ShowPanel(pnlView)
        fillEntry(cmbEntry)
        lblQVTitle.Text = ""
        lblQVCat.Text = ""
        lbQVUN.Text = ""
        txtQVPass.Text = ""
        txtQVPass.Visible = False
        txtQVNotes.Text = ""
        btnQVPass.Visible = True
        btnQVPass.Enabled = False
    End Sub

    ''' <summary>
    ''' Any change of selection clears the details, so the panel never shows data for an entry other
    ''' than the one selected. btnView has to be pressed again.
    ''' </summary>
    Private Sub cmbEntry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEntry.SelectedIndexChanged
        lblQVTitle.Text = ""
        lblQVCat.Text = ""
        lbQVUN.Text = ""
        txtQVPass.Text = ""
        txtQVPass.Visible = False
        txtQVNotes.Text = ""
        btnQVPass.Visible = True
        btnQVPass.Enabled = False
    End Sub

    Private Sub btnQVPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQVPass.Click
        ' The password is shown only on request, by swapping the button for the text box.
        btnQVPass.Visible = False
        txtQVPass.Visible = True
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If loading = False Then
            ' Does nothing while fillEntry is binding or when no positive Entry_ID is selected.
            If Convert.ToInt32(cmbEntry.SelectedValue) > 0 Then
                Try
                    cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
                    cn.Open()

                    ' The inner join returns no row for an entry whose category row is gone.
                    ' dr.Read then finds nothing, reading the fields throws, and the Catch shows
                    ' the error.
                    Dim qrystr As String = "SELECT e.*, c.Category_Name FROM Entry e inner join Category c on c.Category_id = e.Entry_Category_ID Where e.Entry_ID=@id order by e.Entry_Title"
                    cmd = New SqlCeCommand(qrystr, cn)
                    cmd.CommandType = Data.CommandType.Text
                    cmd.Parameters.AddWithValue("@id", Convert.ToInt32(cmbEntry.SelectedValue))
                    dr = cmd.ExecuteReader()
                    dr.Read()
                    lblQVTitle.Text = dr("Entry_Title")
                    lblQVCat.Text = dr("Category_Name")
                    ' The three secret fields are decrypted with the same key used when saving. A
                    ' failed decrypt shows decode's message, and that field is left empty.
                    lbQVUN.Text = decode("YOUR_ENCRYPTION_KEY", dr("Entry_Username").ToString)
                    txtQVPass.Text = decode("YOUR_ENCRYPTION_KEY", dr("Entry_Password").ToString)
                    txtQVNotes.Text = decode("YOUR_ENCRYPTION_KEY", dr("Entry_Notes").ToString)
                    btnQVPass.Enabled = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    ' dr, cmd and cn are shared form fields reused across handlers, and they are
                    ' released here whether or not the read succeeded.
                    dr.Close()
                    cmd.Dispose()
                    cn.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearch.Click, pctSearch.Click
        ' Resets the search panel to keyword mode with an empty list and empty details. The
        ' context Update and Delete items start disabled.
        ShowPanel(pnlSearch)
        lstView.Clear()
        lblSUN.Text = ""
        txtSPass.Text = ""
        txtSNotes.Text = ""
        txtSearch.Text = ""
        mnuContextUpdate.Enabled = False
        mnuContextDelete.Enabled = False
        rdSearch1.Checked = True
        txtSearch.Enabled = True
    End Sub


    Private Sub rdSearch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSearch1.CheckedChanged
        txtSearch.Enabled = True

    End Sub

    ''' <summary>
    ''' The second option searches without keywords, so the box is cleared and locked, and
    ''' btnSearch_Click then passes an empty string to searchEntry.
    ''' </summary>
    Private Sub rdSearch2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSearch2.CheckedChanged
        txtSearch.Text = ""
        txtSearch.Enabled = False
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Keywords are required only in keyword mode. After the search, the detail fields are
        ' cleared.
        If rdSearch1.Checked = True And Trim(txtSearch.Text) = "" Then
            MessageBox.Show("Enter Kewords.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        searchEntry(txtSearch.Text)
        lblSUN.Text = ""
        txtSPass.Text = ""
        txtSNotes.Text = ""
    End Sub
End Class
