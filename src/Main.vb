' A desktop dictionary browser over an SQLite .db3 file. Once a file is picked, SearchDB loads the
' Dictionary table, optionally filtered by word, into DataSet1 and binds the grid. Buttons, menu
' items and the Enter key route to shared routines for searching, adding, viewing and deleting.
' Viewing and deleting read the row's key from the grid's hidden ID column. Deletion refills
' DataSet1 with just that row, deletes it through the adapter, then reloads the full list.
Imports System.Data.SQLite

Public Class Main

    Private bmb As BindingManagerBase
    ''' <summary>
    ''' Its ConnectionString is rebuilt from FileDict before every query.
    ''' </summary>
    Private Tabella As New clsDati
    ''' <summary>
    ''' Holds the adapter of the latest query; EliminaVoce needs it to push the delete back.
    ''' </summary>
    Private da As SQLiteDataAdapter
    ''' <summary>
    ''' Empty until a file is chosen, and SearchDB does nothing while it is empty.
    ''' </summary>
    Public FileDict As String

    
    Private Sub cmdNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuova.Click
        NewWord()
    End Sub

    Private Sub cmdVisDettaglio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVisDettaglio.Click
        VisualizzaDettaglio()
    End Sub

    Private Sub NewWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewWordToolStripMenuItem.Click
        NewWord()
    End Sub

    Private Sub DelWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelWordToolStripMenuItem.Click
        MsgElimina()
    End Sub

    Private Sub cmdElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdElimina.Click
        MsgElimina()
    End Sub

    Private Sub ChiudiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChiudiToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub OpenDictionaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDictionaryToolStripMenuItem.Click
        OpenDict()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SearchDB(TextBox1.Text)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter in the search box runs the same search as Button1.
        If e.KeyChar = ControlChars.Cr Then
            SearchDB(TextBox1.Text)
        End If
    End Sub


    Public Sub InizializzaBinding()
        ' Runs after each fill; Word, Translation and ID must be columns of the Dictionary table,
        ' since the grid's columns come from it.
        DataGrid.DataSource = DataSet1
        DataGrid.DataMember = "Dictionary"

        DataGrid.Columns.Item("Word").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGrid.Columns.Item("Translation").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGrid.Columns.Item("Translation").Width = 500

        DataGrid.Columns.Item("ID").Visible = False

    End Sub

    Public Sub NewWord()
        Details.Show()
        Details.WindowState = FormWindowState.Normal
        Details.aggNewWord()
    End Sub

    Public Sub MsgElimina()
        Dim Messaggio As String
        Messaggio = "You are deleting a word. Are you sure?"
        Dim Esito As DialogResult = MessageBox.Show(Messaggio, "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Esito = DialogResult.Yes Then
            EliminaVoce()
        End If
    End Sub

    Public Sub EliminaVoce()
        Try

            Dim ID As String
            ' With no current cell this throws, and the message box shows the error before Finally
            ' reloads the list.
            ID = DataGrid.Item("ID", DataGrid.CurrentCell.RowIndex).Value

            Dim etichettasql As String
            etichettasql = "SELECT * FROM Dictionary WHERE ID = " & ID
            Tabella.ConnectionString = "Data Source=" & FileDict
            ' Clearing first leaves the table holding only the row to delete, so Rows(0) is that
            ' row; an ID with no match makes Rows(0) throw.
            DataSet1.Clear()
            da = Tabella.ExecuteQuery(etichettasql)
            da.Fill(DataSet1, "Dictionary")
            DataSet1.Tables("Dictionary").Rows(0).Delete()
            Dim cb As SQLiteCommandBuilder
            ' The builder derives the DELETE from the SELECT, and Update sends it for the row
            ' marked deleted.
            cb = New SQLiteCommandBuilder(da)
            da.UpdateCommand = cb.GetUpdateCommand()
            da.Update(DataSet1.Tables("Dictionary"))

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' Reloads the unfiltered list whether or not the delete worked, because DataSet1 was
            ' emptied to hold a single row.
            SearchDB()
        End Try
    End Sub

    Public Sub VisualizzaDettaglio()
        Dim ID As String
        ' With no dictionary open or no word found there is no row to show.
        If DataGrid.CurrentCell Is Nothing Then Exit Sub
        ID = DataGrid.Item("ID", DataGrid.CurrentCell.RowIndex).Value

        Details.Show()
        Details.WindowState = FormWindowState.Normal
        Details.VisualizzaDettaglio(ID, False)
    End Sub

    Public Sub SearchDB(Optional ByVal ParamRicerca As String = "")
        Try
            If String.IsNullOrEmpty(FileDict) Then
                Exit Sub
            End If

            Dim etichettasql As String
            etichettasql = "SELECT * FROM Dictionary "
            If ParamRicerca.Length <> 0 Then
                ' Doubling quotes keeps the text inside the SQL literal, e.g. l'amore becomes
                ' 'l''amore'. No wildcards are added, so a partial match needs the user to type %.
                etichettasql = etichettasql & "WHERE Word like '" & ParamRicerca.Replace("'", "''") & "'"
            End If
            etichettasql = etichettasql & "Order by Word"

            Tabella.ConnectionString = "Data Source=" & FileDict
            da = Tabella.ExecuteQuery(etichettasql)
            ' Clearing before the fill stops rows piling up across searches.
            DataSet1.Clear()
            da.Fill(DataSet1, "Dictionary")

            InizializzaBinding()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OpenDict()
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Dictionaries (*.db3)|*.db3"
            Dim DialogResult As DialogResult = OpenFileDialog1.ShowDialog()
            If DialogResult = Windows.Forms.DialogResult.OK Then
                FileDict = OpenFileDialog1.FileName
            End If

            ' Runs even when the dialog is cancelled, reloading the previous file or doing nothing
            ' if none was chosen.
            SearchDB()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
