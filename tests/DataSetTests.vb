Imports eazyWallet2._0.eazyWalletDataSetTableAdapters
Imports eazyWallet2._0.WalletUi

Public Class DataSetTests

    ''' <summary>
    ''' Joins each row's values with spaces. A DBNull value becomes an empty string, which leaves a
    ''' double or trailing space.
    ''' </summary>
    Private Shared Function Rows(ByVal table As DataTable) As String()
        Return table.Rows.Cast(Of DataRow)().Select(Function(row) String.Join(" ", row.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub TableAdapterCallsByValueReadAndWriteTheFormsWallet()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Bank")
            ' An adapter created directly works on the same database as the form, so it sees the
            ' category the form just added.
            Dim categories As New CategoryTableAdapter()
            Assert.Equal({"1 Bank"}, Rows(categories.GetData()))
            ' Insert, Update and Delete return the number of rows affected. Update takes the new
            ' name first and the key last.
            Assert.Equal(1, categories.Insert(2, "Mail"))
            Assert.Equal(1, categories.Update("Email", 2))
            Assert.Equal(1, categories.Delete(1))
            Assert.Equal({"2 Email"}, Rows(categories.GetData()))
            Dim entries As New EntryTableAdapter()
            ' Username and password are inserted already encrypted under Key. Quick view then
            ' shows them decrypted, with category 2 now named Email.
            entries.Insert(7, "Card", New Simple3Des(Key).EncryptData("me"), New Simple3Des(Key).EncryptData("1234"), 2, Nothing)
            ui.Form.mnuQuickView.PerformClick()
            ui.Form.btnView.PerformClick()
            Assert.Equal({"Card", "Email", "me"}, {ui.Form.lblQVTitle.Text, ui.Form.lblQVCat.Text, ui.Form.lbQVUN.Text})
            ' The adapter stores values exactly as given, without encrypting them, so GetData
            ' returns "u" and "p" unchanged.
            entries.Update("Card", "u", "p", 2, "n", 7)
            Assert.Equal({"7 Card u p 2 n"}, Rows(entries.GetData()))
            Assert.Equal(1, entries.Delete(7))
            Assert.Empty(entries.GetData())
            Dim logins As New LoginTableAdapter()
            ' The login row comes from the LoggedIn setup. Update is given the current password so
            ' that only the hint question and answer change.
            Assert.Equal("First pet?", logins.GetData()(0).Login_Ques)
            logins.Update(logins.GetData()(0).Login_Password, "Town?", "Rome", 1)
            Assert.Equal({"Town?", "Rome"}, Sql("SELECT Login_Ques FROM Login UNION ALL SELECT Login_Ans FROM Login"))
            ' The single login row can be deleted and inserted again with ID 1.
            Assert.Equal(1, logins.Delete(1))
            Assert.Equal(1, logins.Insert(1, "x", "q", "a"))
            Assert.Equal({"x"}, Sql("SELECT Login_Password FROM Login"))
        End Using
    End Sub

    <Fact>
    Public Sub TableAdapterUpdateWritesTheAddedChangedAndDeletedRowsOfATypedDataSet()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.AddCategory("Bank")
            ui.AddCategory("Mail")
            Dim data As New eazyWalletDataSet()
            Dim categories As New CategoryTableAdapter()
            Dim entries As New EntryTableAdapter()
            Dim logins As New LoginTableAdapter()
            ' Fill loads rows unchanged. The rename, delete and add below are tracked per row, so
            ' Update(data) writes exactly those 3 changes.
            categories.Fill(data.Category)
            logins.Fill(data.Login)
            data.Category.FindByCategory_ID(1).Category_Name = "Money"
            data.Category.FindByCategory_ID(2).Delete()
            data.Category.AddCategoryRow(3, "Web")
            Assert.Equal(3, categories.Update(data))
            ' Both entries point at category 3, the Web row just inserted. Update also accepts a
            ' plain array of rows.
            data.Entry.AddEntryRow(1, "Site", "u", "p", 3, "n")
            data.Entry.AddEntryRow(2, "Shop", "u", "p", 3, Nothing)
            Assert.Equal(2, entries.Update(data.Entry.Select()))
            ' Only the deleted Shop row is pending, so updating the whole table writes 1 change.
            data.Entry.FindByEntry_ID(2).Delete()
            Assert.Equal(1, entries.Update(data.Entry))
            data.Login(0).Login_Ans = "Tom"
            ' Update on a single row writes just that row's change.
            Assert.Equal(1, logins.Update(data.Login(0)))
            Assert.Equal({"1 Money", "3 Web"}, Rows(categories.GetData()))
            Assert.Equal({"1 Site u p 3 n"}, Rows(entries.GetData()))
            Assert.Equal({"Tom"}, Sql("SELECT Login_Ans FROM Login"))
        End Using
    End Sub

End Class
