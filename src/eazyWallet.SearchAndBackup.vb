Imports System.Data
Imports System.Data.SqlServerCe
Imports System
Imports System.IO.Path

Partial Public Class eazyWallet
    Inherits System.Windows.Forms.Form

    Private Sub searchEntry(ByVal title As String)
        pnlProgress.Visible = True
        lblLoading.Text = "Loading...Please Wait"
        Application.DoEvents()
        Me.ProgressBar1.Minimum = 20
        Me.ProgressBar1.Maximum = 100
        Me.ProgressBar1.Value = Me.ProgressBar1.Minimum
        If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum Then
            Me.ProgressBar1.Value += Me.ProgressBar1.Minimum
        End If
        Dim id As Integer
        Dim entryText As String
        Dim itemNew As ListViewItem
        itemNew = New ListViewItem
        Try
            ' Each database method here opens a new connection into the form-level cn, cmd and dr
            ' fields and closes them in its own Finally, so these methods must not run nested on
            ' the same fields.
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()
            Dim str As String

            ' An empty search lists every entry. The join to Category means an entry whose
            ' category id has no Category row is never listed in either case.
            If title = "" Then
                str = "SELECT a.* FROM Entry a, Category b where a.Entry_Category_Id = b.Category_Id order by a.Entry_Title"
            Else
                str = "SELECT a.* FROM Entry a, Category b where a.Entry_Category_Id = b.Category_Id and a.Entry_Title like @title order by a.Entry_Title"
            End If
            If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum Then
                Me.ProgressBar1.Value += Me.ProgressBar1.Minimum
            End If
            cmd = New SqlCeCommand(str, cn)
            cmd.CommandType = CommandType.Text
            If title <> "" Then
                ' The typed text becomes a prefix match: "Ba" is sent as "Ba%" and matches titles
                ' starting with Ba. Any % or _ the user types also acts as a LIKE wildcard.
                cmd.Parameters.AddWithValue("@title", title & "%")
            End If
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum Then
                Me.ProgressBar1.Value += Me.ProgressBar1.Minimum
            End If
            ' Clear removes the columns as well as the items, which is why the three headers are
            ' added again on every search.
            lstView.Clear()

            lstView.FullRowSelect = True

            ' A zero-width first column holds Entry_Id. The selection, update and delete handlers
            ' read it back through SubItems(0), so it must stay the first column.
            lstView.Columns.Add(New ColHeader("", 0, HorizontalAlignment.Left, True))
            lstView.Columns.Add(New ColHeader("Title", 120, HorizontalAlignment.Left, True))
            lstView.Columns.Add(New ColHeader("User Name", 110, HorizontalAlignment.Left, True))
            lstView.View = View.Details
            Dim updaterecord As Integer = 0
            If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum Then
                Me.ProgressBar1.Value += Me.ProgressBar1.Minimum
            End If
            While dr.Read
                ' Columns are read by position from a.*: 0 is the id, 1 the title (shown as
                ' stored), 2 the user name, which is decoded before display.
                id = dr.Item(0).ToString
                entryText = dr.Item(1).ToString
                Dim uname As String = decode("YOUR_ENCRYPTION_KEY", dr.Item(2).ToString)
                itemNew = New ListViewItem(id)
                itemNew.SubItems.Add(entryText)              'Entry_Title
                itemNew.SubItems.Add(uname)              'Entry_Username
                lstView.Items.Add(itemNew)
                itemNew = Nothing
                updaterecord += 1

            End While
            If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum Then
                Me.ProgressBar1.Value += Me.ProgressBar1.Minimum
            End If

            Me.ProgressBar1.Value = Me.ProgressBar1.Maximum
            Me.lblLoading.Text = "Complete!"
            Me.pnlProgress.Visible = False
            ' With no rows there is no item to act on, so Update and Delete in the context menu
            ' are disabled until a search finds something.
            If updaterecord <= 0 Then
                MessageBox.Show("No record(s) found.", "Notification", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1)
                Me.mnuContextUpdate.Enabled = False
                Me.mnuContextDelete.Enabled = False
            Else
                Me.mnuContextUpdate.Enabled = True
                Me.mnuContextDelete.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dr.Close()
            cmd.Dispose()
            cn.Close()
        End Try
    End Sub

    Private Sub lstView_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lstView.ColumnClick
        Dim cHeader As ColHeader = CType(lstView.Columns(e.Column), ColHeader)
        ' The flag is flipped before sorting, so the direction used is the opposite of the one the
        ' header held before this click.
        cHeader.ascending = Not cHeader.ascending

        ' Toggle the sort direction.

        ' Get the number of items in the list.
        Dim itemCount As Integer = lstView.Items.Count
        ' Turn off display while data is loaded.
        lstView.BeginUpdate()

        ' Load the items and subitems to the arraylist.
        Dim sortArray As New ArrayList()
        Dim i As Integer
        For i = 0 To itemCount - 1
            ' Each item is wrapped with the clicked column index so the comparer can order the
            ' items by that column's text.
            sortArray.Add(New SortWrapper(lstView.Items(i), e.Column))
        Next i

        ' Sort the arraylist using a helper Comparer object.
        sortArray.Sort(0, sortArray.Count, New SortWrapper.SortComparer(cHeader.ascending))

        ' Clear the existing items and add the sorted items and subitems.
        lstView.Items.Clear()
        Dim j As Integer
        For j = 0 To itemCount - 1
            ' Items are re-added in sorted order. The hidden id column travels with each item, so
            ' later lookups by SubItems(0) still work.
            lstView.Items.Add(CType(sortArray(j), SortWrapper).sortItem)
        Next j

        ' Turn display back on.
        lstView.EndUpdate()

    End Sub

    Private Sub lstView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
        Try
            ' FocusedItem can be Nothing when the selection is cleared; the resulting exception is
            ' swallowed. The id text is converted to Integer by getEntry's parameter.
            getEntry(lstView.FocusedItem.SubItems.Item(0).Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected entry's user name, password and notes in the detail controls. Fields are
    ''' read by position (2, 3, 5), and if several rows came back, the last row's values would
    ''' remain.
    ''' </summary>
    Private Sub getEntry(ByVal entryid As Integer)
        Try
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()
            Dim strSQL As String = "SELECT * FROM Entry where Entry_Id=" & entryid
            cmd = New SqlCeCommand(strSQL, cn)
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            While dr.Read()
                lblSUN.Text = decode("YOUR_ENCRYPTION_KEY", dr.Item(2).ToString)
                txtSPass.Text = decode("YOUR_ENCRYPTION_KEY", dr.Item(3).ToString)
                txtSNotes.Text = decode("YOUR_ENCRYPTION_KEY", dr.Item(5).ToString)

            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dr.Close()
            cmd.Dispose()
            cn.Close()
        End Try
    End Sub

    Private Sub mnuContextUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextUpdate.Click
        ShowPanel(pnlEntry)
        Me.lblEntry.Text = "Update Entry"
        fillcombo(cmbCat)
        Me.btnAdd.Text = "UPDATE"
        ' Sets update mode and relabels the entry panel's button before the fields are filled from
        ' the focused entry.
        isupdate = True
        Try
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()
            Dim strSQL As String = "SELECT * from Entry where Entry_ID=" & lstView.FocusedItem.SubItems.Item(0).Text
            cmd = New SqlCeCommand(strSQL, cn)
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            While dr.Read()
                ' The title is read as stored, while user name, password and notes are decoded,
                ' matching how searchEntry and getEntry treat these fields.
                txtTitle.Text = dr.Item("Entry_Title")
                txtUN.Text = decode("YOUR_ENCRYPTION_KEY", dr.Item("Entry_Username"))
                txtPIN.Text = decode("YOUR_ENCRYPTION_KEY", dr.Item("Entry_Password"))
                Me.cmbCat.SelectedValue = dr.Item("Entry_Category_ID")
                txtNotes.Text = decode("YOUR_ENCRYPTION_KEY", dr.Item("Entry_Notes"))
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dr.Close()
            cmd.Dispose()
            cn.Close()
        End Try
    End Sub
    Private Sub mnuContextDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextDelete.Click
        ' Button2 (No) is the default, so pressing Enter does not delete.
        Dim dlgrslt As DialogResult = MessageBox.Show("Delete selected entry. Are you sure?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        Select Case dlgrslt
            Case DialogResult.Yes
                cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
                cn.Open()
                Dim sql As String = "delete from entry where entry_id = " & lstView.FocusedItem.SubItems.Item(0).Text
                cmd = New SqlCeCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    cmd.Dispose()
                    cn.Close()
                End Try
                ' The detail controls still show the deleted entry, so they are cleared and the
                ' list is refreshed with the current search text.
                lblSUN.Text = ""
                txtSPass.Text = ""
                txtSNotes.Text = ""
                searchEntry(txtSearch.Text)
        End Select
    End Sub

    Private Sub mnuBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackup.Click, pctBackup.Click
        ' Resets the backup panel to a full file copy with no clearing afterwards, and hides any
        ' progress left from an earlier backup.
        rdBackup1.Checked = True
        chkBackup.Checked = False
        ProgressBar2.Visible = False
        lblProgress.Visible = False
        ShowPanel(pnlBackup)
    End Sub

    Private Sub mnuStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStart.Click
        ShowPanel(pnlMain)
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' The export option needs a format from cmbBackup, whose text exportEntries matches
        ' against "Plain Text", "HTML", "CSV" or "XML".
        If rdBackup2.Checked = True And cmbBackup.SelectedIndex < 0 Then
            MessageBox.Show("Select backup type.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        lblProgress.Visible = True
        lblProgress.Text = "Backup in progress...Please Wait"
        ProgressBar2.Visible = True
        Me.ProgressBar2.Minimum = 20
        Me.ProgressBar2.Maximum = 100
        Me.ProgressBar2.Value = Me.ProgressBar2.Minimum
        Application.DoEvents()
        Try
            If rdBackup1.Checked = True Then
                ' The full backup copies the database file itself, overwriting any file already at
                ' the chosen path.
                IO.File.Copy(Combine(ApplicationLocation(), "eazyWallet.sdf"), SaveFileDialog1.FileName, True)
            Else
                exportEntries(SaveFileDialog1.FileName, cmbBackup.Text)
            End If
            Me.ProgressBar2.Value += Me.ProgressBar2.Minimum
            ' Clearing runs inside the same Try after the backup, so a failed copy or export
            ' throws before any entry or category is deleted. Entries are deleted before
            ' categories.
            If chkBackup.Checked = True Then
                cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
                cn.Open()
                cmd = New SqlCeCommand("delete from entry", cn)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "delete from category"
                cmd.ExecuteNonQuery()
                cn.Close()
            End If
            Me.ProgressBar2.Value = Me.ProgressBar2.Maximum
            Me.lblProgress.Text = "Complete!"
            MessageBox.Show("Backup Created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'write every entry, decrypted, to fileName as Plain Text, HTML, CSV or XML
    Private Sub exportEntries(ByVal fileName As String, ByVal format As String)
        Dim entries As New DataTable("Entry")
        cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
        ' The inner join leaves out entries whose category is missing. Columns come back in the
        ' order of names below, so positions 2 to 4 are UserName, Password and Notes.
        cmd = New SqlCeCommand("SELECT e.Entry_Title AS Title, c.Category_Name AS Category, e.Entry_Username AS UserName, e.Entry_Password AS Password, e.Entry_Notes AS Notes FROM Entry e inner join Category c on c.Category_id = e.Entry_Category_ID order by e.Entry_Title", cn)
        da = New SqlCeDataAdapter(cmd)
        ' Fill is given a connection that was never opened here; the adapter opens and closes it
        ' around the query.
        da.Fill(entries)
        Dim names() As String = {"Title", "Category", "UserName", "Password", "Notes"}
        Dim text As New System.Text.StringBuilder
        If format = "HTML" Then
            text.Append("<html><body><table border=""1""><tr><th>" & String.Join("</th><th>", names) & "</th></tr>")
        ElseIf format = "CSV" Then
            text.AppendLine(String.Join(",", names))
        End If
        For Each row As DataRow In entries.Rows
            For i As Integer = 2 To 4
                ' Only the user name, password and notes are decoded, written back into the row so
                ' that both the text output and WriteXml get the decoded values.
                row(i) = decode("YOUR_ENCRYPTION_KEY", row(i).ToString)
            Next
            Dim values() As String = Array.ConvertAll(row.ItemArray, Function(v) v.ToString)
            Select Case format
                Case "HTML"
                    ' Every value is HTML-encoded, so a note such as a<b appears as text and not
                    ' as markup.
                    text.Append("<tr><td>" & String.Join("</td><td>", Array.ConvertAll(values, AddressOf Net.WebUtility.HtmlEncode)) & "</td></tr>")
                Case "CSV"
                    ' Every field is quoted and inner quotes are doubled: a"b is written as
                    ' "a""b".
                    text.AppendLine("""" & String.Join(""",""", Array.ConvertAll(values, Function(v) v.Replace("""", """"""))) & """")
                Case "Plain Text"
                    ' Plain text writes one "Name: value" line per column and a blank line after
                    ' each entry.
                    For i As Integer = 0 To 4
                        text.AppendLine(names(i) & ": " & values(i))
                    Next
                    text.AppendLine()
            End Select
        Next
        ' XML writes the decoded table directly and ignores the text builder. A format that
        ' matches none of the four names writes an empty file.
        If format = "XML" Then
            entries.WriteXml(fileName)
        Else
            If format = "HTML" Then text.Append("</table></body></html>")
            IO.File.WriteAllText(fileName, text.ToString)
        End If
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The chosen file overwrites the database file, and the form's load handler then
                ' runs again so the screens reload from the restored data.
                IO.File.Copy(OpenFileDialog1.FileName, Combine(ApplicationLocation(), "eazyWallet.sdf"), True)
                MessageBox.Show("Backup Restored.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                eazyWallet_Load(sender, e)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
End Class
