Imports eazyWallet2._0.WalletUi

Public Class StartTests

    <Fact>
    Public Sub FirstStartShowsSetPasswordAndALoginRowShowsLogin()
        ' With no login row, the form warns once and opens the password setup panel.
        Using ui As New WalletUi()
            Assert.Equal({"You are running this application for the first time or password not yet set."}, ui.Messages)
            Assert.Same(ui.Form.pnlPass, ui.Shown)
        End Using
        ' keepWallet:=True reuses the wallet that now has a login row. The login panel shows, and
        ' the File menu stays disabled until login.
        Sql("INSERT INTO Login VALUES (1, 'x', 'q', 'a')")
        Using ui As New WalletUi(keepWallet:=True)
            Assert.Empty(ui.Messages)
            Assert.Same(ui.Form.pnlLogin, ui.Shown)
            Assert.False(ui.Form.mnuFile.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SetPasswordRefusesEachMissingFieldAndStoresThePasswordEncrypted()
        Using ui As New WalletUi()
            ui.Messages.Clear()
            ' Each call fills in one more field, so the messages follow the order of the checks.
            ' "px" fails only the match check.
            ui.SetPassword("", "", "", "")
            ui.SetPassword("pw", "", "", "")
            ui.SetPassword("pw", "px", "", "")
            ui.SetPassword("pw", "pw", "", "")
            ui.SetPassword("pw", "pw", "Q?", "")
            Assert.Equal({"Password cannot be blank.", "RePassword cannot be blank.", "Password Mismatch", "Enter Hint Question.", "Enter Hint Answer."}, ui.Messages)
            ' A refused setup writes no login row.
            Assert.Empty(Sql("SELECT Login_ID FROM Login"))
            ' When the insert fails, the form stays on the password panel.
            FailWrites("INSERT", "Login")
            ui.SetPassword("pw", "pw", "Q?", "A")
            Assert.Contains("write failed", ui.LastMessage)
            Assert.Same(ui.Form.pnlPass, ui.Shown)
            Sql("DROP TRIGGER fail")
            ui.SetPassword("pw", "pw", "Q?", "A")
            ' The password is stored encrypted under Key, while the hint question and answer are
            ' stored as typed.
            Dim stored As String = Sql("SELECT Login_Password FROM Login").Single()
            Assert.NotEqual("pw", stored)
            Assert.Equal("pw", New Simple3Des(Key).DecryptData(stored))
            Assert.Equal({"Q?", "A"}, Sql("SELECT Login_Ques FROM Login UNION ALL SELECT Login_Ans FROM Login"))
            Assert.Same(ui.Form.pnlLogin, ui.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub LoginRefusesBlankAndWrongPasswordsAndOpensTheDashboard()
        Using ui As New WalletUi()
            ui.SetPassword("secret", "secret", "Q?", "A")
            ui.Messages.Clear()
            ui.Login("")
            ui.Login("wrong")
            Assert.Equal({"Enter Password.", "Incorrect Password."}, ui.Messages)
            Assert.Same(ui.Form.pnlLogin, ui.Shown)
            ui.Login("secret")
            Assert.Same(ui.Form.pnlMain, ui.Shown)
            ' A successful login enables the menus and sets the exit item's caption to "Exit".
            Assert.True(ui.Form.mnuFile.Enabled And ui.Form.mnuSettings.Enabled)
            Assert.Equal("Exit", ui.Form.mnuExit.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ForgotPasswordResetsToTheDefaultOnTheRightHintAnswer()
        Using ui As New WalletUi()
            ui.SetPassword("secret", "secret", "First pet?", "Rex")
            ' Clicking the picture opens the reset panel and shows the stored hint question.
            Raise(ui.Form.pctFPass, "OnClick", EventArgs.Empty)
            Assert.Same(ui.Form.pnlFPass, ui.Shown)
            Assert.Equal("First pet?", ui.Form.lblHintQues.Text)
            ui.Form.txtHintAns.Text = "Max"
            ui.Form.btnResetPass.PerformClick()
            Assert.Equal("Hint answer not correct.", ui.LastMessage)
            ui.Form.txtHintAns.Text = "Rex"
            ' The correct answer resets the password to eazyWallet123, which the next login
            ' accepts.
            ui.Form.btnResetPass.PerformClick()
            Assert.Same(ui.Form.pnlLogin, ui.Shown)
            ui.Login("eazyWallet123")
            Assert.Same(ui.Form.pnlMain, ui.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePasswordUpdatesTheOneLoginRow()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ui.Form.mnuPassword.PerformClick()
            Assert.Same(ui.Form.pnlPass, ui.Shown)
            ' The LoggedIn setup's password shows decrypted, along with its hint.
            Assert.Equal({"secret", "First pet?", "Rex"}, {ui.Form.txtPass.Text, ui.Form.txtQues.Text, ui.Form.txtAns.Text})
            ui.SetPassword("changed", "changed", "First pet?", "Rex")
            Assert.Equal("Password Created/Updated.", ui.LastMessage)
        End Using
        ' A change updates the existing row and adds no second one.
        Assert.Single(Sql("SELECT Login_ID FROM Login"))
        ' Reopening the wallet checks that the new password was saved and the old one no longer
        ' works.
        Using ui As New WalletUi(keepWallet:=True)
            ui.Login("secret")
            Assert.Equal("Incorrect Password.", ui.LastMessage)
            ui.Login("changed")
            Assert.Same(ui.Form.pnlMain, ui.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub AboutAndExitShowLoginWhenLoggedOutAndAskBeforeQuitting()
        Using ui As New WalletUi()
            ui.SetPassword("secret", "secret", "Q?", "A")
            ui.Form.mnuAbout.PerformClick()
            Assert.Same(ui.Form.pnlAbout, ui.Shown)
            ' Logged out, Exit returns to the login panel instead of quitting.
            ui.Form.mnuExit.PerformClick()
            Assert.Same(ui.Form.pnlLogin, ui.Shown)
            ui.Login("secret")
            ' Answering No at the quit prompt keeps the form open.
            ui.Reply = DialogResult.No
            ui.Form.mnuExit.PerformClick()
            Assert.Equal("Do you really want to quit?", ui.LastMessage)
            Assert.True(ui.Form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DashboardAndItsPicturesOpenTheirPanels()
        Using ui As WalletUi = WalletUi.LoggedIn()
            For Each pair In {Tuple.Create(ui.Form.pctNew, ui.Form.pnlEntry), Tuple.Create(ui.Form.pctSearch, ui.Form.pnlSearch),
                              Tuple.Create(ui.Form.pctView, ui.Form.pnlView), Tuple.Create(ui.Form.pctBackup, ui.Form.pnlBackup)}
                ' mnuStart brings back the dashboard before each picture is clicked, so every
                ' picture is tested from the same panel.
                ui.Form.mnuStart.PerformClick()
                Assert.Same(ui.Form.pnlMain, ui.Shown)
                Raise(pair.Item1, "OnClick", EventArgs.Empty)
                Assert.Same(pair.Item2, ui.Shown)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SoftKeyboardShrinksThePanelsToTheVisibleDesktopAndBack()
        Using ui As WalletUi = WalletUi.LoggedIn()
            ' Enabling the input panel shrinks these panels to the visible desktop height and
            ' turns on AutoScroll. Disabling it restores the fixed height of 268 and turns
            ' scrolling off.
            ui.Form.InputPanel1.Enabled = True
            Dim visible As Integer = ui.Form.InputPanel1.VisibleDesktop.Height
            Assert.True(ui.Form.pnlMain.AutoScroll And ui.Form.pnlEntry.AutoScroll)
            Assert.Equal({visible, visible}, {ui.Form.pnlMain.Height, ui.Form.pnlSearch.Height})
            ui.Form.InputPanel1.Enabled = False
            Assert.False(ui.Form.pnlMain.AutoScroll Or ui.Form.pnlEntry.AutoScroll)
            Assert.Equal({268, 268}, {ui.Form.pnlMain.Height, ui.Form.pnlSearch.Height})
        End Using
    End Sub

End Class
