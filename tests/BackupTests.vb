Imports eazyWallet2._0.WalletUi

Public Class BackupTests

    ''' <summary>
    ''' Builds the target as backups/&lt;format&gt;.bak, or backups/wallet.bak when format is
    ''' Nothing, and deletes any earlier copy so the assertions only see this run's output. A
    ''' Nothing format leaves rdBackup2 unchecked and picks the encrypted copy. Any other value
    ''' checks rdBackup2 and selects that format in cmbBackup. ui.FileName stands in for the path
    ''' chosen at the file prompt.
    ''' </summary>
    Private Shared Function Backup(ByVal ui As WalletUi, ByVal format As String, Optional ByVal clear As Boolean = False) As String
        Dim file As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Folder, "backups")).FullName, If(format, "wallet") & ".bak")
        IO.File.Delete(file)
        ui.Form.mnuBackup.PerformClick()
        ui.Form.rdBackup2.Checked = format IsNot Nothing
        ' IndexOf("") finds no such item and yields -1, so an empty format leaves the combo with
        ' no selection.
        ui.Form.cmbBackup.SelectedIndex = ui.Form.cmbBackup.Items.IndexOf(If(format, ""))
        ui.Form.chkBackup.Checked = clear
        ui.FileName = file
        ui.Form.btnBackup.PerformClick()
        Return file
    End Function

    ''' <summary>
    ''' The values hold a "&lt;", a comma and a double quote, so each export format's escaping is
    ''' exercised. The second entry has no notes, which checks how an empty field is written.
    ''' </summary>
    Private Shared Function WithEntries() As WalletUi
        Dim ui As WalletUi = WalletUi.LoggedIn()
        ui.AddCategory("Money")
        ui.AddEntry("Bank", "me", "1234", "a<b")
        ui.AddEntry("Card", "x,y", "9""8")
        Return ui
    End Function

    <Fact>
    Public Sub EncryptedBackupCopiesTheWalletFileAndCancelWritesNothing()
        Using ui As WalletUi = WithEntries()
            Dim file As String = Backup(ui, Nothing)
            Assert.Equal("Backup Created.", ui.LastMessage)
            ' The encrypted backup must be a byte-for-byte copy of the wallet file.
            Assert.Equal(IO.File.ReadAllBytes(WalletFile), IO.File.ReadAllBytes(file))
            Assert.Equal({"Complete!", "100"}, {ui.Form.lblProgress.Text, ui.Form.ProgressBar2.Value.ToString()})
            ui.Messages.Clear()
            ' A Nothing file name acts as a cancelled prompt: no message is raised and nothing is
            ' written.
            ui.FileName = Nothing
            ui.Form.btnBackup.PerformClick()
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub OtherBackupWritesEveryEntryDecryptedInTheChosenFormat()
        Using ui As WalletUi = WithEntries()
            ' With "Other" chosen but no format selected, the backup is refused with a prompt.
            Backup(ui, "")
            Assert.Equal("Select backup type.", ui.LastMessage)
            ' Empty notes come out as a single space in every format. Newlines are normalised to
            ' CRLF so the comparison does not depend on the platform.
            Assert.Equal("Title: Bank" & vbCrLf & "Category: Money" & vbCrLf & "UserName: me" & vbCrLf & "Password: 1234" & vbCrLf & "Notes: a<b" & vbCrLf & vbCrLf &
                         "Title: Card" & vbCrLf & "Category: Money" & vbCrLf & "UserName: x,y" & vbCrLf & "Password: 9""8" & vbCrLf & "Notes:  " & vbCrLf & vbCrLf,
                         IO.File.ReadAllText(Backup(ui, "Plain Text")).Replace(Environment.NewLine, vbCrLf))
            ' CSV quotes every field and doubles an embedded quote, so 9"8 becomes "9""8".
            Assert.Equal("Title,Category,UserName,Password,Notes" & vbCrLf & """Bank"",""Money"",""me"",""1234"",""a<b""" & vbCrLf & """Card"",""Money"",""x,y"",""9""""8"","" """ & vbCrLf,
                         IO.File.ReadAllText(Backup(ui, "CSV")).Replace(Environment.NewLine, vbCrLf))
            ' HTML escapes "<" as &lt; and the quote as &quot;.
            Assert.Equal("<html><body><table border=""1""><tr><th>Title</th><th>Category</th><th>UserName</th><th>Password</th><th>Notes</th></tr>" &
                         "<tr><td>Bank</td><td>Money</td><td>me</td><td>1234</td><td>a&lt;b</td></tr><tr><td>Card</td><td>Money</td><td>x,y</td><td>9&quot;8</td><td> </td></tr></table></body></html>",
                         IO.File.ReadAllText(Backup(ui, "HTML")))
            Dim xml As New DataSet()
            xml.ReadXml(Backup(ui, "XML"))
            ' Trim drops the trailing space left by the Card row's blank notes.
            Assert.Equal({"Bank Money me 1234 a<b", "Card Money x,y 9""8"}, xml.Tables("Entry").Rows.Cast(Of DataRow)().Select(Function(row) String.Join(" ", row.ItemArray).Trim()))
        End Using
    End Sub

    <Fact>
    Public Sub BackupAndClearDeletesEntriesAndCategoriesButKeepsTheLogin()
        Using ui As WalletUi = WithEntries()
            Backup(ui, Nothing, clear:=True)
            Assert.Equal("Backup Created.", ui.LastMessage)
            ' UNION ALL merges both ID columns, so one empty result proves both tables were
            ' emptied.
            Assert.Empty(Sql("SELECT Entry_ID FROM Entry UNION ALL SELECT Category_ID FROM Category"))
            Assert.Single(Sql("SELECT Login_ID FROM Login"))
        End Using
    End Sub

    <Fact>
    Public Sub RestoreBringsBackTheBackedUpWalletAndAsksForItsLogin()
        Using ui As WalletUi = WithEntries()
            Dim file As String = Backup(ui, Nothing)
            ' The wallet is changed after the backup, with one entry added and one removed, so the
            ' restore must replace the whole table rather than merge into it.
            ui.AddEntry("Later", "me", "0000")
            Sql("DELETE FROM Entry WHERE Entry_Title = 'Bank'")
            ui.Form.mnuBackup.PerformClick()
            ui.FileName = file
            ui.Form.btnRestore.PerformClick()
            Assert.Equal("Backup Restored.", ui.LastMessage)
            Assert.Equal({"Bank", "Card"}, Sql("SELECT Entry_Title FROM Entry ORDER BY Entry_Title"))
            ' A restore logs the user out: the login panel shows and the File menu stays disabled
            ' until the backed-up wallet's password is entered.
            Assert.Same(ui.Form.pnlLogin, ui.Shown)
            Assert.False(ui.Form.mnuFile.Enabled)
        End Using
    End Sub

End Class
