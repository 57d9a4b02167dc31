Imports eazyWallet2._0.WalletUi

Public Class CategoryTests

    <Fact>
    Public Sub AddCategoryRefusesBlankAndDuplicateNamesAndNumbersTheNewOnes()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.Messages.Clear()
            ' A whitespace-only name counts as blank.
            ui.AddCategory(" ")
            ui.AddCategory("Bank")
            ui.AddCategory("Mail")
            ui.AddCategory("Bank")
            ' Refused names take no ID, so the two accepted categories are numbered 1 and 2 in
            ' creation order.
            Assert.Equal({"Enter category.", "Category Created.", "Category Created.", "Category already exists."}, ui.Messages)
            Assert.Equal({"1 Bank", "2 Mail"}, Sql("SELECT Category_ID || ' ' || Category_Name FROM Category ORDER BY Category_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub ModifyCategoryShowsTheChosenNameAndRenamesItUnlessTaken()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Bank")
            ui.AddCategory("Mail")
            ui.Form.mnuModCategory.PerformClick()
            ' The edit panel stays hidden until a category is picked. Index 1 is Mail, the second
            ' one created.
            Assert.False(ui.Form.pnlEditCategory.Visible)
            ui.Form.cmbModCategory.SelectedIndex = 1
            Assert.True(ui.Form.pnlEditCategory.Visible)
            Assert.Equal("Mail", ui.Form.txtEditCat.Text)
            ui.Form.txtEditCat.Text = "Bank"
            ui.Form.btnEditCat.PerformClick()
            ' Renaming to a name already taken is refused, and both rows keep their names.
            Assert.Equal("Category already exists.", ui.LastMessage)
            ui.Form.txtEditCat.Text = "Email"
            ui.Form.btnEditCat.PerformClick()
            Assert.Equal("Category Updated.", ui.LastMessage)
            Assert.Equal({"Bank", "Email"}, Sql("SELECT Category_Name FROM Category ORDER BY Category_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub ViewCategoryCountsEntriesAndDeletesCheckedCategoriesWithTheirEntries()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Bank")
            ui.AddCategory("Mail")
            ' category:=0 picks the first combo item, Bank, so Bank ends up with two entries and
            ' Mail with one.
            ui.AddEntry("Savings", "me", "1234", category:=0)
            ui.AddEntry("Loan", "me", "5678", category:=0)
            ui.AddEntry("Inbox", "me", "abcd", category:=1)
            ui.Form.mnuViewCategory.PerformClick()
            ' SubItems(1) holds the category name and SubItems(2) its entry count.
            Dim rows = ui.Form.lstCategory.Items.Cast(Of ListViewItem)().Select(Function(item) item.SubItems(1).Text & " " & item.SubItems(2).Text)
            Assert.Equal({"Bank 2", "Mail 1"}, rows)
            ui.Form.btnCatDel.PerformClick()
            Assert.Equal("Select category to delete.", ui.LastMessage)
            ui.Form.lstCategory.Items(0).Checked = True
            ' Deletes on Category are made to fail. The entry count staying at 3 shows that Bank's
            ' entries survive a failed category delete.
            FailWrites("DELETE", "Category")
            ui.Form.btnCatDel.PerformClick()
            Assert.Contains("write failed", ui.LastMessage)
            Assert.Equal(3, Sql("SELECT Entry_ID FROM Entry").Count)
            Sql("DROP TRIGGER fail")
            ' The row is checked again before the retry instead of relying on the state left by
            ' the failed attempt.
            ui.Form.lstCategory.Items(0).Checked = True
            ui.Form.btnCatDel.PerformClick()
            Assert.Equal({"Mail"}, Sql("SELECT Category_Name FROM Category"))
            Assert.Equal({"Inbox"}, Sql("SELECT Entry_Title FROM Entry"))
            ' After deleting, the list is reloaded with only the remaining category.
            Assert.Equal(1, ui.Form.lstCategory.Items.Count)
        End Using
    End Sub

End Class
