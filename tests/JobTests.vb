Imports System.Data.SQLite
Imports DictEditor.My

' Each test opens a new dictionary, made from the shipped schema, in the program's own forms.
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a file with a new random name in the temp folder, so no two runs share data;
    ''' Dispose deletes it.
    ''' </summary>
    Private ReadOnly FileDict As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".db3")
    Private ReadOnly Dati As New DictEditor.clsDati

    Public Sub New()
        Dati.ConnectionString = "Data Source=" & FileDict
        ' The schema comes from the Dictionary.sql script beside the program, so the tests build
        ' the same tables the program ships with.
        Dati.ExecuteNonQuery(IO.File.ReadAllText(IO.Path.Combine(Dati.App_Path(), "Dictionary.sql")))
        ' The doubled quote stores the apostrophe in l'amore. Two words share the translation
        ' 'love', and one word contains a quote for the search test.
        Dati.ExecuteNonQuery("INSERT INTO Dictionary (Word, Translation) VALUES ('casa', 'house'), ('l''amore', 'love'), ('amore', 'love')")
        ' The form is shown, pointed at the new file, and then filled, so each test starts with
        ' all three rows listed.
        Main.Show()
        Main.FileDict = FileDict
        Main.SearchDB()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting the default instances to Nothing makes the next test's first access build fresh
        ' forms instead of reusing these.
        MyProject.Forms.Details = Nothing
        MyProject.Forms.Main = Nothing
        IO.File.Delete(FileDict)
    End Sub

    Private ReadOnly Property Main As DictEditor.Main
        Get
            Return MyProject.Forms.Main
        End Get
    End Property

    Private ReadOnly Property Details As DictEditor.Details
        Get
            Return MyProject.Forms.Details
        End Get
    End Property

    Private Function Column(ByVal Name As String) As String()
        ' Returns the named column's values in grid row order, so the result can be compared with
        ' an expected array.
        Return Main.DataGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(Name).Value.ToString()).ToArray()
    End Function

    Private Function Stored(ByVal Word As String) As Object
        Using Cn As New SQLiteConnection("Data Source=" & FileDict)
            Cn.Open()
            Dim Cmd As SQLiteCommand = Cn.CreateCommand
            ' group_concat joins every translation of the word with '|', so a duplicate row shows
            ' as 'house|flat'. When no row matches, the aggregate gives NULL, which comes back as
            ' DBNull.
            Cmd.CommandText = "SELECT group_concat(Translation, '|') FROM Dictionary WHERE Word = @word"
            Cmd.Parameters.AddWithValue("@word", Word)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub SelectWord(ByVal Word As String)
        ' The word's position in the Word column is its row index. A word not listed gives -1,
        ' which Rows does not accept.
        Main.DataGrid.CurrentCell = Main.DataGrid.Rows(Array.IndexOf(Column("Word"), Word)).Cells("Word")
    End Sub

    Private Sub ShowDetails(ByVal Word As String)
        SelectWord(Word)
        Main.cmdVisDettaglio.PerformClick()
    End Sub

    ' Types a translation and leaves the box, as a click on another button does, so that the
    ' binding takes the new text.
    Private Sub TypeTranslation(ByVal Translation As String)
        Details.TextBox2.Text = Translation
        Details.ValidateChildren()
    End Sub

    ' Answers the message boxes that come up next, in order, with the button of each text.
    Private Sub Answer(ByVal ParamArray Buttons() As String)
        Dim Pending As New Queue(Of String)(Buttons)
        ' A message box is modal and blocks the caller, so a 100 ms timer does the clicking from
        ' inside the box's own message loop.
        Dim Clicker As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler Clicker.Tick,
            Sub()
                ' The newest open form that is neither Main nor Details is taken to be the message
                ' box.
                Dim Box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) Not TypeOf f Is DictEditor.Main AndAlso Not TypeOf f Is DictEditor.Details)
                Dim Choice As Button = Box?.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = Pending.Peek())
                ' If no box is open yet, or it has no button with the awaited text, the click is
                ' retried on the next tick.
                If Choice Is Nothing Then Return
                Pending.Dequeue()
                ' The timer stops as soon as the last answer is taken, so Peek is never called on
                ' an empty queue.
                Clicker.Enabled = Pending.Count > 0
                Choice.PerformClick()
            End Sub
    End Sub

    Private Sub AddWord(ByVal Word As String, ByVal Translation As String)
        Main.cmdNuova.PerformClick()
        Details.TextBox1.Text = Word
        Details.TextBox2.Text = Translation
        Details.cmdSalva.PerformClick()
    End Sub

    <Fact>
    Public Sub OpenListsAllWordsByWordWithIdHidden()
        ' Rows are expected in word order: 'amore' < 'casa' < 'l'amore'.
        Assert.Equal({"amore", "casa", "l'amore"}, Column("Word"))
        Assert.False(Main.DataGrid.Columns("ID").Visible)
    End Sub

    <Fact>
    Public Sub SearchListsMatchingWordsAndEmptyTermListsAll()
        Main.TextBox1.Text = "l'amore"
        Main.Button1.PerformClick()
        Assert.Equal({"l'amore"}, Column("Word"))
        Main.SearchDB("")
        Assert.Equal(3, Column("Word").Length)
    End Sub

    <Fact>
    Public Sub NewWordIsStoredShownAndListed()
        AddWord("cane", "dog")
        Assert.Equal("dog", Stored("cane"))
        Assert.Equal("cane", Details.DataSet1.Tables("Dictionary").Rows(0)("Word"))
        Assert.Contains("cane", Column("Word"))
    End Sub

    <Fact>
    Public Sub NewWordAlreadyStoredShowsTheNewRowAndSecondSaveUpdatesIt()
        ' 'casa' already exists, so saving adds a second row, and Details is expected to show that
        ' new row, not the stored 'house'.
        AddWord("casa", "home")
        Assert.Equal("home", Details.DataSet1.Tables("Dictionary").Rows(0)("Translation"))
        TypeTranslation("flat")
        Details.cmdSalva.PerformClick()
        Assert.Equal("house|flat", Stored("casa"))
    End Sub

    <Fact>
    Public Sub DetailsShowsSelectedWord()
        ' With no match the grid is empty, and the details button must then leave Details hidden.
        Main.SearchDB("none")
        Main.cmdVisDettaglio.PerformClick()
        Assert.False(Details.Visible)
        Main.SearchDB()
        ShowDetails("casa")
        Assert.Equal("casa", Details.TextBox1.Text)
        Assert.Equal("house", Details.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub EditedTranslationIsStoredAndListed()
        ShowDetails("casa")
        TypeTranslation("home")
        ' Choosing to save on close with no word keeps the form and its edits.
        Details.TextBox1.Text = ""
        ' The answers are queued before Close because Close shows its boxes modally.
        Answer("No", "OK")
        Details.Close()
        Assert.Equal("home", Details.TextBox2.Text)
        Details.TextBox1.Text = "casa"
        ' The restored word must pass through validation to reach the binding before the save.
        Details.ValidateChildren()
        Details.cmdSalva.PerformClick()
        Assert.Equal("home", Stored("casa"))
        Assert.Contains("home", Column("Translation"))
    End Sub

    <Fact>
    Public Sub ResetShowsStoredRowAgain()
        ShowDetails("casa")
        TypeTranslation("home")
        ' "Yes" answers the box that the reset button raises.
        Answer("Yes")
        Details.cmdAnnulla.PerformClick()
        Assert.Equal("house", Details.TextBox2.Text)
        Assert.Equal("house", Stored("casa"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesSelectedWordAndReloads()
        SelectWord("casa")
        Main.EliminaVoce()
        ' No row is left for 'casa', so the aggregate yields DBNull.
        Assert.IsType(Of DBNull)(Stored("casa"))
        Assert.Equal({"amore", "l'amore"}, Column("Word"))
    End Sub

    <Fact>
    Public Sub ExecuteNonQueryRunsStatementOnFile()
        ' The statement runs through clsDati, and a separate connection then checks its effect on
        ' the file.
        Dati.ExecuteNonQuery("UPDATE Dictionary SET Translation = 'home' WHERE Word = 'casa'")
        Assert.Equal("home", Stored("casa"))
    End Sub
End Class
