Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Reflection
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.WindowsCE.Forms

Partial Public Class eazyWallet
    Inherits System.Windows.Forms.Form

    'function get application folder path
    Private Function ApplicationLocation() As String
        ' CodeBase is a URI string, so it is turned into a local file path before the folder name
        ' is taken. Every connection string below appends cnStr straight onto this folder to reach
        ' the database file.
        Return Path.GetDirectoryName(New Uri(Assembly.GetExecutingAssembly().GetName().CodeBase).LocalPath)
    End Function

    'database encoding
    Private Function encode(ByVal key As String, ByVal msg As String)
        ' A new Simple3Des is built on each call. Its key and IV come only from the key string, so
        ' the same key and message always give the same Base64 text, and btnLogin_Click can find
        ' the stored password with an equality match in SQL.
        Dim des As New Simple3Des(key)
        Return des.EncryptData(msg)
    End Function

    'Database decoding.
    Private Function decode(ByVal key As String, ByVal cipherTxt As String)
        ' Decryption uses a fresh Simple3Des built from the key string, so text comes back only
        ' when the caller passes the same key that encode was given.
        Dim des As New Simple3Des(key)
        Try
            Return des.DecryptData(cipherTxt)
        Catch e As CryptographicException
            ' After this message the function reaches its end without a Return, so the caller
            ' receives Nothing instead of text, and a text box given that value shows empty.
            MsgBox("The data could not be decrypted with the password.")
        End Try
    End Function

    'This function make sql string safe for entry into database
    Private Function sqlsafe(ByVal StringS)
        ' Doubles every single quote, so a'b becomes a''b. For an empty string no branch returns,
        ' so the result is Nothing. btnSetPass_Click and btnLogin_Click both pass the password
        ' through here before encoding, so their cipher texts still match.
        If StringS <> "" Then
            Return Replace(StringS, "'", "''")
        End If
    End Function

    ''' <summary>
    ''' Hides all twelve content panels and then shows the one passed in. The Visible = True comes
    ''' last, so the target ends visible even when it is one of those just hidden. Panels not named
    ''' here, such as pnlEditCategory, keep their own visibility.
    ''' </summary>
    Public Sub ShowPanel(ByVal PanelToShow As Panel)
        pnlAbout.Visible = False
        pnlAddCategory.Visible = False
        pnlModCategory.Visible = False
        pnlViewCategory.Visible = False
        pnlPass.Visible = False
        pnlLogin.Visible = False
        pnlFPass.Visible = False
        pnlMain.Visible = False
        pnlEntry.Visible = False
        pnlView.Visible = False
        pnlSearch.Visible = False
        pnlBackup.Visible = False

        PanelToShow.Visible = True
    End Sub

    ''' <summary>
    ''' Runs when the soft input panel opens or closes. While it is closed, the listed panels get a
    ''' fixed height and no scrolling. While it is open, they shrink to the height of
    ''' VisibleDesktop, the screen area the input panel leaves uncovered, and scroll so lower fields
    ''' stay reachable. pnlAbout and pnlBackup are not resized here.
    ''' </summary>
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged


        If InputPanel1.Enabled = False Then
            pnlAddCategory.Height = 268
            pnlAddCategory.AutoScroll = False
            pnlModCategory.Height = 268
            pnlModCategory.AutoScroll = False
            pnlViewCategory.Height = 268
            pnlViewCategory.AutoScroll = False
            pnlPass.Height = 268
            pnlPass.AutoScroll = False
            pnlLogin.Height = 268
            pnlLogin.AutoScroll = False
            pnlFPass.Height = 268
            pnlFPass.AutoScroll = False
            pnlMain.Height = 268
            pnlMain.AutoScroll = False
            pnlEntry.Height = 268
            pnlEntry.AutoScroll = False
            pnlView.Height = 268
            pnlView.AutoScroll = False
            pnlSearch.Height = 268
            pnlSearch.AutoScroll = False

        Else

            ' VisibleDesktop is read once, and its height is reused for every panel so they all
            ' match.
            Dim rc = InputPanel1.VisibleDesktop
            pnlAddCategory.Height = rc.Height
            pnlAddCategory.AutoScroll = True
            pnlModCategory.Height = rc.Height
            pnlModCategory.AutoScroll = True
            pnlViewCategory.Height = rc.Height
            pnlViewCategory.AutoScroll = True
            pnlPass.Height = rc.Height
            pnlPass.AutoScroll = True
            pnlLogin.Height = rc.Height
            pnlLogin.AutoScroll = True
            pnlFPass.Height = rc.Height
            pnlFPass.AutoScroll = True
            pnlMain.Height = rc.Height
            pnlMain.AutoScroll = True
            pnlEntry.Height = rc.Height
            pnlEntry.AutoScroll = True
            pnlView.Height = rc.Height
            pnlView.AutoScroll = True
            pnlSearch.Height = rc.Height
            pnlSearch.AutoScroll = True
        End If

    End Sub

    'get maximum ID in category. used in adding new category
    Private Function getMaxCategory()
        ' Returns the next Category_ID as the current maximum plus one, so a highest ID of 7 gives
        ' 8. It closes the shared cn and assigns a new open connection, so a caller already using
        ' cn must build its later commands after this call returns.
        Try
            cn.Close()
            cn = New SqlCeConnection("Data Source=" & ApplicationLocation() & cnStr)
            cn.Open()
            Dim strCMD As String = "SELECT Max(Category_ID) FROM Category"
            Dim iMax As String
            cmd = New SqlCeCommand(strCMD, cn)
            cmd.CommandType = CommandType.Text
            ' On an empty table MAX returns DBNull, and Convert.ToString turns DBNull into an
            ' empty string, which the test below maps to ID 1.
            iMax = Convert.ToString(cmd.ExecuteScalar())

            If iMax = "" Then
                getMaxCategory = 1
            Else
                getMaxCategory = Convert.ToInt32(iMax) + 1
            End If

        Catch ex As Exception
            ' On an error the message is shown and the function returns Nothing, which callers
            ' pass straight into their @id parameter.
            MessageBox.Show(ex.Message)
        Finally
            ' cmd here is the command this function assigned above, so a caller needs to create
            ' its own command after the call rather than before it.
            cmd.Dispose()
        End Try
    End Function

    'get maximum ID in entry, used in adding entry
    Private Function getMaxEntry()
        ' Same scheme as getMaxCategory, applied to Entry_ID: a highest ID of 41 yields 42 and an
        ' empty table yields 1. The shared cn is again swapped for a new open connection, so
        ' btnAdd_Click calls this before building its insert command.
        Try
            cn.Close()
            cn = New SqlCeConnection("Data Source=" & ApplicationLocation() & cnStr)
            cn.Open()
            Dim strCMD As String = "SELECT Max(Entry_ID) FROM Entry"
            Dim iMax As String
            cmd = New SqlCeCommand(strCMD, cn)
            cmd.CommandType = CommandType.Text
            iMax = Convert.ToString(cmd.ExecuteScalar())

            If iMax = "" Then
                getMaxEntry = 1
            Else
                getMaxEntry = Convert.ToInt32(iMax) + 1
            End If

        Catch ex As Exception
            ' On failure only the message is shown, and the function returns Nothing.
            MessageBox.Show(ex.Message)
        Finally
            cmd.Dispose()
        End Try
    End Function

    'This function fills combobox ComboToFill with category names and their IDs as value member.
    Public Sub fillcombo(ByVal ComboToFill As ComboBox)
        ' loading stays True while the combo is rebound, so cmbModCategory_SelectedIndexChanged
        ' and btnView_Click, which test this flag, ignore selection changes raised while
        ' DataSource is being set.
        loading = True
        Try
            ' The connection is not opened here. The data adapter opens and closes it itself
            ' during Fill.
            cn = New SqlCeConnection("Data Source=" & ApplicationLocation() & cnStr)
            Dim strCmd As String = "SELECT * FROM Category"
            cmd = New SqlCeCommand(strCmd, cn)
            da = New SqlCeDataAdapter(cmd)
            dt = New DataTable("dTable")
            da.Fill(dt)
            ComboToFill.Visible = False
            ' Binding shows Category_Name and puts Category_ID in SelectedValue.
            ' cmbModCategory_SelectedIndexChanged, btnEditCat_Click and btnAdd_Click read
            ' SelectedValue as the category key.
            ComboToFill.DataSource = dt
            ComboToFill.DisplayMember = "Category_Name"
            ComboToFill.ValueMember = "Category_ID"
            ComboToFill.Visible = True
        Catch sqlex As SqlCeException
            MsgBox(sqlex.Message)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            da.Dispose()
            dt.Dispose()
            cmd.Dispose()
        End Try
        ' The flag is reset after the Try block, so it is cleared even when one of the Catch
        ' branches handled an error.
        loading = False
    End Sub

    'This function fills combobox ComboToFill with entry names and their IDs as value member.
    Public Sub fillEntry(ByVal ComboToFill As ComboBox)
        ' Same pattern as fillcombo, applied to entries sorted by title. The combo shows
        ' Entry_Title, and its SelectedValue is the Entry_ID that btnView_Click looks up.
        loading = True
        Try
            cn = New SqlCeConnection("Data Source=" & ApplicationLocation() & cnStr)
            Dim strCmd As String = "SELECT * FROM Entry order by Entry_Title"
            cmd = New SqlCeCommand(strCmd, cn)
            da = New SqlCeDataAdapter(cmd)
            dt = New DataTable("dTable")
            da.Fill(dt)

            ComboToFill.Visible = False
            ComboToFill.DataSource = dt
            ComboToFill.DisplayMember = "Entry_Title"
            ComboToFill.ValueMember = "Entry_ID"
            ComboToFill.Visible = True
        Catch sqlex As SqlCeException
            MsgBox(sqlex.Message)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            da.Dispose()
            dt.Dispose()
            cmd.Dispose()
        End Try
        loading = False

    End Sub

    ''' <summary>
    ''' Rebuilds lstCategory as a checkbox list with one row per category: the category ID in a
    ''' narrow first column, then the name, then the number of entries in that category.
    ''' </summary>
    Private Sub fillCategory()
        Dim item As New ListViewItem
        Try
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()
            ' The left join keeps categories that have no entries. COUNT of e.entry_category_id
            ' skips the NULLs from unmatched rows, so such a category shows 0. Grouping also by
            ' e.entry_category_id still gives one group per category, because the join makes that
            ' value either the category's own ID or NULL.
            Dim strCmd As String = "SELECT c.category_id, c.category_name, count(e.entry_category_id) as entry_count FROM Category c Left join entry e on e.entry_category_id = c.category_id group by c.category_id, c.category_name, e.entry_category_id"
            cmd = New SqlCeCommand(strCmd, cn)
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            ' Clear removes the columns as well as the items, which is why the three columns are
            ' added again on every call.
            lstCategory.Clear()
            lstCategory.CheckBoxes = True
            lstCategory.Columns.Add("", 18, HorizontalAlignment.Left)
            lstCategory.Columns.Add("Category Name", 130, HorizontalAlignment.Left)
            lstCategory.Columns.Add("Entry Count", 80, HorizontalAlignment.Right)
            lstCategory.View = View.Details
            While dr.Read
                ' The item text is the category ID. btnCatDel_Click reads itm.Text back with CInt
                ' to know which category a checked row stands for.
                item = New ListViewItem((dr.Item(0)).ToString)
                item.SubItems.Add((dr.Item(1)).ToString)
                item.SubItems.Add((dr.Item(2)).ToString)
                lstCategory.Items.Add(item)
                item = Nothing
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dr.Close()
            cmd.Dispose()
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the login row into the password, hint question and hint answer fields, and into
    ''' hintAns, which btnResetPass_Click compares with the answer the user types.
    ''' </summary>
    Private Sub getHintQues()
        Dim Ques As String
        Dim strUpd As String
        Dim iPass As String

        Try
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()
            strUpd = "SELECT * from login"
            cmd = New SqlCeCommand(strUpd, cn)
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            ' If the table held several rows, each pass would overwrite the values, so the last
            ' row read wins. btnSetPass_Click only ever writes Login_ID 1.
            While dr.Read
                Ques = dr.Item("Login_Ques")
                hintAns = dr.Item("Login_Ans")
                ' The stored password is decrypted so txtPass and txtRPass can be filled with the
                ' current value.
                iPass = decode("YOUR_ENCRYPTION_KEY", dr.Item("Login_Password"))
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dr.Close()
            cmd.Dispose()
            ' These assignments sit in Finally, so the boxes are set even after an error. In that
            ' case they get whatever was read before the error, possibly Nothing.
            txtPass.Text = iPass
            txtRPass.Text = iPass
            txtQues.Text = Ques
            txtAns.Text = hintAns
            lblHintQues.Text = Ques
            cn.Close()
        End Try
    End Sub

    'random fraction between 0 and 1 from a cryptographic source
    Private Function SecureRnd() As Single
        ' Four random bytes are read as an unsigned 32-bit value and shifted right by 8, which
        ' keeps the top 24 bits (0 to 16777215). Dividing by 2^24 gives a fraction from 0 up to
        ' 16777215/16777216. That value is never 1, and Single holds it exactly with its 24-bit
        ' mantissa, so Int(n * SecureRnd() + first) always stays between first and first + n - 1.
        Dim buf(3) As Byte
        Dim rng As New RNGCryptoServiceProvider()
        rng.GetBytes(buf)
        Return CSng((BitConverter.ToUInt32(buf, 0) >> 8) / 16777216.0)
    End Function

    ''' <summary>
    ''' Builds a password of passlen characters from the allowed kinds. It keeps regenerating the
    ''' password from scratch until every allowed kind appears at least once. With no kind allowed,
    ''' no character can ever be added, so callers must allow at least one, as genPass_Click checks.
    ''' </summary>
    Private Function GenratePass(ByVal passlen As Integer, ByVal allowUcase As Boolean, ByVal allowLcase As Boolean, ByVal allowDigit As Boolean, ByVal allowSpChar As Boolean)
        Dim charCount As Integer
        Dim bUpper As Integer, bLower As Integer, bDigit As Integer, bSpChar As Integer

        ' The character ranges are ASCII codes: the digits 0-9, the letters A-Z and a-z, and the
        ' specials from ! (33) to . (46).
        Dim firstDigit As Integer = 48
        Dim lastDigit As Integer = 57
        Dim firstUpper As Integer = 65
        Dim lastUpper As Integer = 90
        Dim firstLower As Integer = 97
        Dim lastLower As Integer = 122
        Dim firstSpecial As Integer = 33
        Dim lastSpecial As Integer = 46
        Dim charCode As Integer
        Dim strPassStr As String
        Dim nloop As Integer
        Dim kindsFound As Integer

        bUpper = 0
        bLower = 0
        bDigit = 0
        bSpChar = 0
        strPassStr = ""
        charCount = 0
        Dim kindsAllowed As Integer = 0

        If allowUcase Then
            kindsAllowed = kindsAllowed + 1
        End If
        If allowLcase Then
            kindsAllowed = kindsAllowed + 1
        End If
        If allowDigit Then
            kindsAllowed = kindsAllowed + 1
        End If
        If allowSpChar Then
            kindsAllowed = kindsAllowed + 1
        End If

        ' Loops until exactly passlen characters have been accepted. A passlen of 0 skips the loop
        ' and returns the empty string.
        While charCount <> passlen
            ' Each test makes its own draw of Int(9*r+2), a whole number from 2 to 10. The special
            ' branch fires when its draw is 2, about one time in nine. Each later branch needs two
            ' fresh draws to fall in its band, so the mix of kinds is uneven and digits get
            ' whatever is left. When a chosen kind is not allowed, the next branch is tried.
            If (Int(9 * SecureRnd() + 2) <= 2) And allowSpChar Then
                ' Example: with r = 0.5, Int(14*0.5+33) = 40, which is the ( character.
                charCode = Int((lastSpecial - firstSpecial + 1) * SecureRnd() + firstSpecial)
            ElseIf (Int(9 * SecureRnd() + 2) > 2) And (Int(9 * SecureRnd() + 2) <= 5) And allowLcase Then
                ' Example: with r = 0.5, Int(26*0.5+97) = 110, which is the letter n.
                charCode = Int((lastLower - firstLower + 1) * SecureRnd() + firstLower)
            ElseIf (Int(9 * SecureRnd() + 2) > 5) And (Int(9 * SecureRnd() + 2) <= 7) And allowUcase Then
                charCode = Int((lastUpper - firstUpper + 1) * SecureRnd() + firstUpper)
            ElseIf allowDigit Then
                charCode = Int((lastDigit - firstDigit + 1) * SecureRnd() + firstDigit)
            Else
                ' Reached only when digits are not allowed and no earlier branch fired. Nothing is
                ' added, and the loop draws again.
                Continue While
            End If
            strPassStr = strPassStr & Chr(charCode)
            charCount = charCount + 1
            If charCount = passlen Then
                For nloop = 1 To passlen
                    If Asc(Mid(strPassStr, nloop, 1)) > 64 And Asc(Mid(strPassStr, nloop, 1)) < lastUpper And allowUcase Then
                        bUpper = 1
                    End If
                    If Asc(Mid(strPassStr, nloop, 1)) > 96 And Asc(Mid(strPassStr, nloop, 1)) < 123 And allowLcase Then
                        bLower = 1
                    End If
                    If Asc(Mid(strPassStr, nloop, 1)) > 47 And Asc(Mid(strPassStr, nloop, 1)) < 58 And allowDigit Then
                        bDigit = 1
                    End If
                    If Asc(Mid(strPassStr, nloop, 1)) > 32 And Asc(Mid(strPassStr, nloop, 1)) < 47 And allowSpChar Then
                        bSpChar = 1
                    End If
                Next nloop
                ' kindsFound counts the distinct kinds present. With upper case, lower case and
                ' digits allowed, a result of ab3 scores 2 against 3, so it is thrown away and
                ' rebuilt.
                kindsFound = bUpper + bLower + bDigit + bSpChar
                If kindsFound <> kindsAllowed Then
                    ' Clearing the string, the flags and charCount restarts the outer While from
                    ' an empty password.
                    strPassStr = ""
                    bUpper = 0
                    bLower = 0
                    bDigit = 0
                    bSpChar = 0
                    charCount = 0
                End If
            End If
        End While
        Return strPassStr

    End Function


    ''' <summary>
    ''' At startup, the presence of any Login row decides the flow. With a row, the user goes to the
    ''' login panel. Without one, the user goes straight to the set-password panel with all four
    ''' menus disabled. log_pass records which case applied.
    ''' </summary>
    Private Sub eazyWallet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()

            Dim strCmd As String = "SELECT * FROM Login"
            cmd = New SqlCeCommand(strCmd, cn)
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader(CommandBehavior.Default)

            If dr.Read = True Then
                ShowPanel(pnlLogin)
                ' log_pass True tells btnSetPass_Click to update the existing Login row instead of
                ' inserting one. loggedin stays False until btnLogin_Click finds a matching
                ' password.
                log_pass = True
                loggedin = False
                mnuFile.Enabled = False
                mnuSettings.Enabled = False
                ' While logged out this menu item reads Login, and mnuExit_Click shows the login
                ' panel instead of quitting.
                mnuExit.Text = "Login"
            Else
                MessageBox.Show("You are running this application for the first time or password not yet set.", _
                 "Set Password", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                MessageBoxDefaultButton.Button1)

                ShowPanel(pnlPass)
                log_pass = False
                loggedin = False
                mnuFile.Enabled = False
                mnuSettings.Enabled = False
                mnuAbout.Enabled = False
                mnuExit.Text = "Login"
                ' The Login/Exit item is disabled as well, so setting a password is the only way
                ' forward. btnSetPass_Click enables it again.
                mnuExit.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dr.Close()
            cn.Close()
            cmd.Dispose()
        End Try

    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        ShowPanel(pnlAbout)
    End Sub

    ''' <summary>
    ''' The same menu item has two roles, chosen by loggedin. Before login it clears the password
    ''' box and shows the login panel. After login it asks for confirmation, with No as the default
    ''' button, and quits only on Yes.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        If loggedin = False Then
            txtLpass.Text = ""
            ShowPanel(pnlLogin)
        Else
            Dim iReply As Integer
            iReply = MessageBox.Show("Do you really want to quit?", _
                    "Exit eWallet", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Select Case iReply
                Case DialogResult.Yes
                    Application.Exit()
                Case Else
            End Select
        End If
    End Sub

    Private Sub mnuAddCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddCategory.Click
        ShowPanel(pnlAddCategory)
    End Sub

    Private Sub btnCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCat.Click
        Dim strUpd As String
        ' Trim is used only for the empty check. The name is compared and stored as typed, so
        ' leading or trailing spaces make it a different name.
        If Trim(txtCatName.Text) <> "" Then
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()

            ' The duplicate check is an exact match on Category_Name, with the name passed as a
            ' parameter.
            strUpd = "SELECT * FROM Category where Category_name=@name"
            cmd = New SqlCeCommand(strUpd, cn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@name", txtCatName.Text)
            dr = cmd.ExecuteReader(CommandBehavior.Default)

            If dr.Read = True Then
                MessageBox.Show("Category already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1)
                txtCatName.Text = ""

            Else
                dr.Close()
                strUpd = "INSERT INTO Category (Category_ID, Category_Name)" & _
                    " values (@id, @name)"
                ' This must run before the insert command is built. getMaxCategory closes cn and
                ' assigns a new open connection, and the command below has to pick up that new cn.
                Dim newId As Object = getMaxCategory()
                cmd = New SqlCeCommand(strUpd, cn)
                cmd.CommandText = strUpd
                cmd.Parameters.AddWithValue("@id", newId)
                cmd.Parameters.AddWithValue("@name", txtCatName.Text)
                Try
                    cmd.ExecuteNonQuery()
                    MessageBox.Show("Category Created.", "Success", MessageBoxButtons.OK, _
                    MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    txtCatName.Text = ""
                    cmd.Dispose()
                End Try
            End If
            ' Closes whichever connection cn holds by now, which after getMaxCategory is the one
            ' that function opened.
            cn.Close()
        Else
            MessageBox.Show("Enter category.", "Error", MessageBoxButtons.OK, _
              MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End If
    End Sub

    Private Sub mnuModCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuModCategory.Click
        ShowPanel(pnlModCategory)
        fillcombo(cmbModCategory)
        ' The edit box stays hidden until a category is picked in the freshly filled combo.
        pnlEditCategory.Visible = False
    End Sub

    ''' <summary>
    ''' Does nothing while fillcombo is binding (loading True) or when SelectedValue is not a
    ''' positive ID. IDs from getMaxCategory start at 1, so a positive value means a real category.
    ''' </summary>
    Private Sub cmbModCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModCategory.SelectedIndexChanged
        Dim tmp As String
        If loading = False Then
            If Convert.ToInt32(cmbModCategory.SelectedValue) > 0 Then
                Try
                    cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
                    cn.Open()

                    Dim strCmd As String = "SELECT Category_Name FROM category Where Category_ID=@id"
                    cmd = New SqlCeCommand(strCmd, cn)
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@id", cmbModCategory.SelectedValue)
                    dr = cmd.ExecuteReader()
                    dr.Read()
                    ' The current name is read back from the database rather than from the combo
                    ' text. The Finally below shows it in txtEditCat along with the edit panel.
                    tmp = dr.Item(0)

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    dr.Close()
                    cmd.Dispose()
                    cn.Close()
                    pnlEditCategory.Visible = True
                    txtEditCat.Text = tmp
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Renames the category selected in cmbModCategory. The duplicate check matches any row,
    ''' including the category itself, so saving an unchanged name shows the warning and updates
    ''' nothing.
    ''' </summary>
    Private Sub btnEditCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditCat.Click
        If Trim(txtEditCat.Text) <> "" Then
            cn = New SqlCeConnection("Data Source= " & ApplicationLocation() & cnStr)
            cn.Open()
            Dim strCmd As String
            Dim strUpd As String
            strCmd = "SELECT * FROM Category where Category_name=@name"
            cmd = New SqlCeCommand(strCmd, cn)
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@name", txtEditCat.Text)
            dr = cmd.ExecuteReader(CommandBehavior.Default)

            If dr.Read = True Then
                MessageBox.Show("Category already exists.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                MessageBoxDefaultButton.Button1)
            Else
                dr.Close()
                strUpd = "update Category set Category_Name =@name" & _
                    " where Category_ID=@id"
                cmd = New SqlCeCommand(strUpd, cn)
                cmd.CommandText = strUpd
                cmd.Parameters.AddWithValue("@name", txtEditCat.Text)
                ' The row updated is whichever category the combo selects at the moment of saving.
                cmd.Parameters.AddWithValue("@id", cmbModCategory.SelectedValue)
                Try
                    cmd.ExecuteNonQuery()
                    MessageBox.Show("Category Updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    MessageBoxDefaultButton.Button1)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    cmd.Dispose()
                End Try

                pnlEditCategory.Visible = False
                ' Rebinding the combo shows the new name. The loading flag guards the selection
                ' change that rebinding causes.
                fillcombo(cmbModCategory)
            End If
            cn.Close()
        Else
            MessageBox.Show("Enter Category.", "Error", MessageBoxButtons.OK, _
             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub mnuViewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewCategory.Click
        ShowPanel(pnlViewCategory)
        ' fillCategory rebuilds the list from the database each time this panel opens.
        fillCategory()
    End Sub

End Class
