Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Shows the eazyWallet form over a fresh wallet file beside the program, and answers the modal
'message boxes and file dialogs that its handlers open, recording each message's text.
Public Class WalletUi
    Implements IDisposable

    Public Shared ReadOnly Folder As String = Path.GetDirectoryName(New Uri(GetType(eazyWallet).Assembly.CodeBase).LocalPath)
    Public Shared ReadOnly WalletFile As String = Path.Combine(Folder, "eazyWallet.sdf")
    Public Const Key As String = "YOUR_ENCRYPTION_KEY"

    Public ReadOnly Form As eazyWallet
    Public ReadOnly Messages As New List(Of String)
    'the answer to every message box, and the file name typed into every file dialog (Nothing cancels it)
    Public Reply As DialogResult = DialogResult.Yes
    Public FileName As String
    Private ReadOnly shownAt As New Dictionary(Of Form, Integer)
    Private ticks As Integer
    Private WithEvents closer As New Timer With {.Interval = 20}

    Public Sub New(Optional ByVal keepWallet As Boolean = False)
        If Not keepWallet Then
            File.Delete(WalletFile)
            Sql(File.ReadAllText(Path.Combine(Folder, "eazyWallet.sql")))
        End If
        closer.Start()
        Form = New eazyWallet()
        Form.Show()
    End Sub

    'first start: sets the password, then logs in with it
    Public Shared Function LoggedIn() As WalletUi
        Dim ui As New WalletUi()
        ui.SetPassword("secret", "secret", "First pet?", "Rex")
        ui.Login("secret")
        Return ui
    End Function

    Public Sub Login(ByVal pass As String)
        Form.txtLpass.Text = pass
        Form.btnLogin.PerformClick()
    End Sub

    Public Sub SetPassword(ByVal pass As String, ByVal repass As String, ByVal ques As String, ByVal ans As String)
        Form.txtPass.Text = pass
        Form.txtRPass.Text = repass
        Form.txtQues.Text = ques
        Form.txtAns.Text = ans
        Form.btnSetPass.PerformClick()
    End Sub

    'Settings > Add Category...
    Public Sub AddCategory(ByVal name As String)
        Form.mnuAddCategory.PerformClick()
        Form.txtCatName.Text = name
        Form.btnCat.PerformClick()
    End Sub

    'File > New... into the category shown at index category of the list
    Public Sub AddEntry(ByVal title As String, ByVal user As String, ByVal pin As String, Optional ByVal notes As String = "", Optional ByVal category As Integer = 0)
        Form.mnuNew.PerformClick()
        Form.txtTitle.Text = title
        Form.txtUN.Text = user
        Form.txtPIN.Text = pin
        Form.txtNotes.Text = notes
        If Form.cmbCat.Items.Count > 0 Then Form.cmbCat.SelectedIndex = category
        Form.btnAdd.PerformClick()
    End Sub

    'File > Search... by keyword, or all entries when keyword is Nothing
    Public Function Search(ByVal keyword As String) As String()
        Form.mnuSearch.PerformClick()
        Form.rdSearch2.Checked = keyword Is Nothing
        Form.txtSearch.Text = keyword
        Form.btnSearch.PerformClick()
        Return Column(1)
    End Function

    'one column of the search list, top to bottom
    Public Function Column(ByVal index As Integer) As String()
        Return Form.lstView.Items.Cast(Of ListViewItem)().Select(Function(item) item.SubItems(index).Text).ToArray()
    End Function

    'taps the search list's row
    Public Sub SelectRow(ByVal row As Integer)
        Form.lstView.Items(row).Focused = True
        Form.lstView.Items(row).Selected = True
    End Sub

    Public ReadOnly Property LastMessage() As String
        Get
            Return Messages.LastOrDefault()
        End Get
    End Property

    'the panel on show
    Public ReadOnly Property Shown() As Panel
        Get
            Return Form.Controls.OfType(Of Panel)().Single(Function(p) p.Visible)
        End Get
    End Property

    'raises a control's event as a tap on it would, such as OnClick on a picture
    Public Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    'runs SQL on the wallet file and returns the first column of its rows
    Public Shared Function Sql(ByVal text As String) As List(Of Object)
        Dim values As New List(Of Object)
        Using connection As New SqliteConnection("Data Source=" & WalletFile)
            connection.Open()
            Using command As New SqliteCommand(text, connection), reader As SqliteDataReader = command.ExecuteReader()
                While reader.Read()
                    values.Add(reader(0))
                End While
            End Using
        End Using
        Return values
    End Function

    'makes every INSERT, UPDATE or DELETE on a table fail, as a broken disk would, until Sql("DROP TRIGGER fail")
    Public Shared Sub FailWrites(ByVal operation As String, ByVal table As String)
        Sql("CREATE TRIGGER fail BEFORE " & operation & " ON " & table & " BEGIN SELECT RAISE(ABORT, 'write failed'); END")
    End Sub

    Private Shared Function Field(ByVal owner As Object, ByVal declaring As Type, ByVal name As String) As Object
        Return declaring.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    'Answers each box and dialog on every tick until it closes, as a click may come before it is
    'ready. A file dialog is answered half a second after it shows, once it has listed its folder:
    'answered sooner, Mono's file dialog can lock up.
    Private Sub closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles closer.Tick
        ticks += 1
        For Each hidden As Form In shownAt.Keys.Where(Function(shown) Not shown.Visible).ToArray()
            shownAt.Remove(hidden)
        Next
        For Each open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(shown) shown.Visible).ToArray()
            Dim isNew As Boolean = Not shownAt.ContainsKey(open)
            If isNew Then shownAt(open) = ticks
            Select Case open.GetType().Name
                Case "MessageBoxForm"
                    If isNew Then Messages.Add(CStr(Field(open, open.GetType(), "msgbox_text")))
                    open.DialogResult = Reply
                Case "DialogForm"
                    Dim dialog As Object = Field(open, open.GetType(), "owner")
                    Dim files As Object = Field(dialog, GetType(FileDialog), "vfs")
                    Dim listing As Threading.Thread = Field(files, files.GetType(), "worker")
                    If ticks - shownAt(open) < 25 OrElse listing IsNot Nothing AndAlso listing.IsAlive Then
                        Continue For
                    ElseIf FileName Is Nothing Then
                        open.DialogResult = DialogResult.Cancel
                    Else
                        CType(Field(dialog, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = FileName
                        CType(Field(dialog, GetType(FileDialog), "openSaveButton"), Button).PerformClick()
                    End If
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Stop()
        Form.Dispose()
        'the form's drawing objects are finalized now, not on the finalizer thread while the next form paints
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
