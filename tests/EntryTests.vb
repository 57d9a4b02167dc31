Imports eazyWallet2._0.WalletUi

Public Class EntryTests

    <Fact>
    Public Sub NewEntryRefusesMissingFieldsAndDuplicatesAndStoresSecretsEncrypted()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ' Clears messages left by the login setup so the list holds only this test's prompts.
            ui.Messages.Clear()
            ' Each call leaves out one field. The last call has every field but no category exists
            ' yet, so it is refused on the category.
            ui.AddEntry("", "me", "1234")
            ui.AddEntry("Bank", " ", "1234")
            ui.AddEntry("Bank", "me", "")
            ui.AddEntry("Bank", "me", "1234")
            Assert.Equal({"Enter Title", "Enter AC No/Username", "Enter PIN/Password", "If category is blank, go to Settings & create a category before you continue."}, ui.Messages)
            ui.AddCategory("Money")
            ' Inserts on Entry are made to fail. The form keeps the typed title so nothing has to
            ' be retyped after the error.
            FailWrites("INSERT", "Entry")
            ui.AddEntry("Bank", "me", "1234", "branch 7")
            Assert.Contains("write failed", ui.LastMessage)
            Assert.Equal("Bank", ui.Form.txtTitle.Text)
            Sql("DROP TRIGGER fail")
            ui.AddEntry("Bank", "me", "1234", "branch 7")
            ui.AddEntry("Bank", "you", "0000")
            ' Skip(6) passes the four validation prompts, "Category Created." and the write
            ' failure. The retry succeeds and a second "Bank" is refused as a duplicate.
            Assert.Equal({"Entry Added.", "Entry with this title already exists."}, ui.Messages.Skip(6))
            ' The UNION ALL returns one row's username, password and notes in that order.
            Dim stored As Object() = Sql("SELECT Entry_Username FROM Entry UNION ALL SELECT Entry_Password FROM Entry UNION ALL SELECT Entry_Notes FROM Entry").ToArray()
            Assert.DoesNotContain("me", stored)
            ' All three fields are stored encrypted under Key, notes included, and decrypt back to
            ' what was typed.
            Assert.Equal({"me", "1234", "branch 7"}, stored.Select(Function(value) New Simple3Des(Key).DecryptData(value)))
            ' Only the first Bank was stored, with ID 1 and category ID 1 (Money).
            Assert.Equal({"1 Bank 1"}, Sql("SELECT Entry_ID || ' ' || Entry_Title || ' ' || Entry_Category_ID FROM Entry"))
        End Using
    End Sub

    <Fact>
    Public Sub PasswordGeneratorKeepsToTheCheckedKindsAndLengthAndAcceptOrCancelReenablesTheForm()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.Form.mnuNew.PerformClick()
            ui.Form.bntGenPass.PerformClick()
            Assert.True(ui.Form.pnlGenPass1.Visible)
            ' While the generator panel is open, the entry fields and the File menu are disabled.
            Assert.False(ui.Form.txtTitle.Enabled Or ui.Form.mnuFile.Enabled)
            ui.Form.genPass.PerformClick()
            Assert.Equal("Check atleast one option to continue.", ui.LastMessage)
            Dim kinds() As CheckBox = {ui.Form.CheckBox1, ui.Form.CheckBox2, ui.Form.CheckBox3, ui.Form.CheckBox4}
            ' The four tests match, in order, uppercase, lowercase, digits, and the symbols from
            ' "!" to ".".
            Dim ofKind() As Func(Of Char, Boolean) = {AddressOf Char.IsUpper, AddressOf Char.IsLower, AddressOf Char.IsDigit, Function(c) c >= "!"c And c <= "."c}
            ' Masks 1 to 15 cover every non-empty combination of the four boxes, with bit k
            ' checking box k. The length 4 + mask Mod 5 spans 4 to 8. For example, mask 6 checks
            ' lowercase and digits and asks for length 5.
            For mask As Integer = 1 To 15
                For kind As Integer = 0 To 3
                    kinds(kind).Checked = (mask And (1 << kind)) <> 0
                Next
                ui.Form.NumericUpDown1.Value = 4 + mask Mod 5
                ' Output is random, so each combination is tried five times.
                For attempt As Integer = 1 To 5
                    ui.Form.genPass.PerformClick()
                    Dim password As String = ui.Form.txtGenPass.Text
                    Assert.Equal(4 + mask Mod 5, password.Length)
                    For kind As Integer = 0 To 3
                        ' Each checked kind must appear at least once, and no unchecked kind may
                        ' appear. The minimum length of 4 leaves room for all four kinds.
                        Assert.Equal(kinds(kind).Checked, password.Any(ofKind(kind)))
                    Next
                    ' Every character must belong to one of the checked kinds.
                    Assert.All(password, Sub(c) Assert.Contains(True, Enumerable.Range(0, 4).Select(Function(kind) kinds(kind).Checked And ofKind(kind)(c))))
                Next
            Next
            Dim accepted As String = ui.Form.txtGenPass.Text
            ' Accepting copies the generated password into the PIN box and re-enables the form.
            ui.Form.AccPass.PerformClick()
            Assert.Equal(accepted, ui.Form.txtPIN.Text)
            Assert.True(ui.Form.txtTitle.Enabled And ui.Form.mnuFile.Enabled)
            ui.Form.bntGenPass.PerformClick()
            ui.Form.CheckBox3.Checked = True
            ui.Form.genPass.PerformClick()
            ' Cancelling after a new generation leaves the accepted PIN unchanged and closes the
            ' panel.
            ui.Form.cancelPass.PerformClick()
            Assert.Equal(accepted, ui.Form.txtPIN.Text)
            Assert.True(ui.Form.txtPIN.Enabled And Not ui.Form.pnlGenPass1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub QuickViewShowsTheChosenEntryDecryptedAndThePasswordOnRequest()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Money")
            ui.AddEntry("Card", "4111", "9876", "gold")
            ui.AddEntry("Bank", "me", "1234", "branch 7")
            ui.Form.mnuQuickView.PerformClick()
            ' The combo lists titles alphabetically, so index 1 is Card even though Card was added
            ' first.
            Assert.Equal({"Bank", "Card"}, ui.Form.cmbEntry.Items.Cast(Of DataRowView)().Select(Function(row) row("Entry_Title")))
            ui.Form.cmbEntry.SelectedIndex = 1
            ui.Form.btnView.PerformClick()
            Assert.Equal({"Card", "Money", "4111", "gold"}, {ui.Form.lblQVTitle.Text, ui.Form.lblQVCat.Text, ui.Form.lbQVUN.Text, ui.Form.txtQVNotes.Text})
            ' The password stays hidden until btnQVPass is clicked.
            Assert.False(ui.Form.txtQVPass.Visible)
            ui.Form.btnQVPass.PerformClick()
            Assert.True(ui.Form.txtQVPass.Visible)
            Assert.Equal("9876", ui.Form.txtQVPass.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnEntryThatCannotBeDecryptedIsReported()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Money")
            ' The values are encrypted under a different key and written straight to the table.
            ' Viewing this entry reports the error and leaves the username label empty.
            Dim foreign As String = New Simple3Des("another key").EncryptData("me")
            Sql("INSERT INTO Entry VALUES (1, 'Bank', '" & foreign & "', '" & foreign & "', 1, '" & foreign & "')")
            ui.Form.mnuQuickView.PerformClick()
            ui.Form.btnView.PerformClick()
            Assert.Equal("The data could not be decrypted with the password.", ui.LastMessage)
            Assert.Equal("", ui.Form.lbQVUN.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SearchListsByTitlePrefixOrAllShowsDetailsAndSortsByColumn()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Money")
            ui.AddEntry("Alps", "zed", "1111", "ski")
            ui.AddEntry("Beta", "amy", "2222")
            ui.AddEntry("Alpha", "bob", "3333")
            ui.Messages.Clear()
            ' "al" matches titles beginning with Al regardless of case, so Beta is left out.
            ' Results come back ordered by title, and column 2 holds the usernames.
            Assert.Equal({"Alpha", "Alps"}, ui.Search("al"))
            Assert.Equal({"bob", "zed"}, ui.Column(2))
            ' Row 1 is Alps. Its username, password and notes show decrypted.
            ui.SelectRow(1)
            Assert.Equal({"zed", "1111", "ski"}, {ui.Form.lblSUN.Text, ui.Form.txtSPass.Text, ui.Form.txtSNotes.Text})
            Assert.Equal({"Alpha", "Alps", "Beta"}, ui.Search(Nothing))
            ' Raise calls the protected OnColumnClick. Either direction is accepted for the first
            ' click, and the second click must reverse it.
            Raise(ui.Form.lstView, "OnColumnClick", New ColumnClickEventArgs(2))
            Dim sorted As String() = ui.Column(2)
            Assert.True(sorted.SequenceEqual({"amy", "bob", "zed"}) Or sorted.SequenceEqual({"zed", "bob", "amy"}))
            Raise(ui.Form.lstView, "OnColumnClick", New ColumnClickEventArgs(2))
            Assert.Equal(sorted.Reverse(), ui.Column(2))
            Assert.Empty(ui.Messages)
            ' An empty keyword and a keyword with no match give different prompts.
            ui.Search("")
            ui.Search("zz")
            Assert.Equal({"Enter Kewords.", "No record(s) found."}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateEntryPrefillsItDecryptedAndStoresTheChange()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Money")
            ui.AddCategory("Mail")
            ' category:=1 files the entry under Mail. The apostrophe in the notes checks that
            ' quotes survive storage and the update.
            ui.AddEntry("Inbox", "me", "1234", "Bob's web", category:=1)
            ui.Search("In")
            ui.SelectRow(0)
            ui.Form.mnuContextUpdate.PerformClick()
            Assert.Same(ui.Form.pnlEntry, ui.Shown)
            ' The entry form is prefilled with decrypted values and the category shown by name.
            Assert.Equal({"Inbox", "me", "1234", "Bob's web", "Mail"}, {ui.Form.txtTitle.Text, ui.Form.txtUN.Text, ui.Form.txtPIN.Text, ui.Form.txtNotes.Text, ui.Form.cmbCat.Text})
            ui.Form.txtUN.Text = "you"
            ' Index 0 is Money, ID 1. Saving returns to the search panel with the row refreshed.
            ui.Form.cmbCat.SelectedIndex = 0
            ui.Form.btnAdd.PerformClick()
            Assert.Equal("Entry Updated.", ui.LastMessage)
            Assert.Same(ui.Form.pnlSearch, ui.Shown)
            Assert.Equal({"you"}, ui.Column(2))
            Assert.Equal(Of Object)({1}, Sql("SELECT Entry_Category_ID FROM Entry"))
            ' Unchanged notes are still stored encrypted and decrypt to the original text.
            Assert.Equal("Bob's web", New Simple3Des(Key).DecryptData(Sql("SELECT Entry_Notes FROM Entry").Single()))
            ' A failing update is reported as an error.
            FailWrites("UPDATE", "Entry")
            ui.SelectRow(0)
            ui.Form.mnuContextUpdate.PerformClick()
            ui.Form.btnAdd.PerformClick()
            Assert.Contains("write failed", ui.LastMessage)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteEntryRemovesItOnceConfirmed()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Money")
            ui.AddEntry("Bank", "me", "1234")
            ui.AddEntry("Card", "me", "9876")
            ui.Search(Nothing)
            ui.SelectRow(0)
            ' ui.Reply answers the confirmation prompt. No leaves both entries in place.
            ui.Reply = DialogResult.No
            ui.Form.mnuContextDelete.PerformClick()
            Assert.Equal(2, Sql("SELECT Entry_ID FROM Entry").Count)
            ui.Reply = DialogResult.Yes
            ui.Form.mnuContextDelete.PerformClick()
            Assert.Equal({"Card"}, Sql("SELECT Entry_Title FROM Entry"))
            Assert.Equal({"Card"}, ui.Column(1))
        End Using
    End Sub

End Class
