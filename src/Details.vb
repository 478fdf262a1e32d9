Imports System.Data.SQLite
Public Class Details
    'VARIABILI
    Private arrTxtBox(1) As TextBox    'array dei controlli textbox
    Private bmb As BindingManagerBase       'tipo di object per controllare il binding
    Private Tabella As New clsDati      'riferimento alla classe di accesso ai dati
    Private da As SQLiteDataAdapter 'oggetto per accedere ai dati
    Private currID As String 'ID attuale
    Private Save As Boolean ' indica che txtbx modificata
    Public NewWord As Boolean ' indica se salva nuova riga

    ''' <summary>
    ''' Asks only when Save is set. Yes discards the changes, No saves them, and Cancel, or a save
    ''' that fails, keeps the form open.
    ''' </summary>
    Private Sub Details_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        'esegue uno check se il form è chiuso senza aver salvato
        If Save Then
            ' declare local variables
            Dim messageBoxText, captionText As String
            ' generate the messagebox
            messageBoxText = "There are unsaved changes. Discard the changes and continue?"
            captionText = "Save changes"
            ' display the messagebox and grab the result 
            Dim result As DialogResult = MessageBox.Show(messageBoxText, captionText, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' process the result from the messagebox
            If result = Windows.Forms.DialogResult.Yes Then
                ' discard the changes and continue
                e.Cancel = False
            ElseIf result = Windows.Forms.DialogResult.No Then
                ' save changes and close the form, or stay open if the save failed and left Save set
                SaveWord()
                e.Cancel = Save
            ElseIf result = Windows.Forms.DialogResult.Cancel Then
                ' don't close the form and stay where we are
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Details_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'inizializzazioni
        Save = False
        CreaArrayControlli()
    End Sub

    Public Sub CreaArrayControlli()
        'routine per riempire l'array di controlli
        'l'array verra' usato poi per attribuire gli eventi standard a tutte le textbox
        Dim objControl As Control
        Dim i As Integer
        Try
            For Each objControl In Me.Controls
                If TypeOf objControl Is TextBox Then
                    ' Only top-level controls whose name starts with "TextBox" get the shared
                    ' handlers. Boxes inside containers are not scanned.
                    If objControl.Name.StartsWith("TextBox") Then 'aggiunge all'array solo quelli di interesse (inizio col prefisso TextBox)
                        ' Grows the array to fit each matching box, keeping the earlier entries.
                        ReDim Preserve arrTxtBox(i)
                        arrTxtBox(i) = objControl
                        AddHandler arrTxtBox(i).Enter, AddressOf AllTextBox_Enter
                        AddHandler arrTxtBox(i).Validated, AddressOf AllTextBox_Validate
                        AddHandler arrTxtBox(i).TextChanged, AddressOf AllTextBox_TextChanged
                        i = i + 1
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Sub

    Private Sub AllTextBox_Enter(ByVal sender As Object, ByVal e As EventArgs)
        'colore on se si e' dentro la textbox
        Dim localText As TextBox = CType(sender, TextBox)
        localText.BackColor = Color.Yellow
    End Sub

    Private Sub AllTextBox_Validate(ByVal sender As Object, ByVal e As EventArgs)
        'colore off se si esce dalla textbox
        Dim localText As TextBox = CType(sender, TextBox)
        ' Validated fires only when validation succeeds, so the highlight stays if leaving the box
        ' is blocked.
        localText.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Any text change sets Save, including changes made by binding or by a reload.
    ''' </summary>
    Private Sub AllTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        'indica a chi fa riferimento che il valore e' stato modificato
        Save = True
    End Sub

    Public Sub SaveWord()
        Try

            'controlla la lunghezza della word, se vuota non salva
            If TextBox1.Text.Length = 0 Then
                MessageBox.Show("Please insert a valid word.")
                Return
            End If

            'se non newword, allora update
            If Not NewWord Then
                ' Ending the current edit puts the textbox values in the DataRow before
                ' da.Update sends them.
                bmb.EndCurrentEdit()        'conferma modifiche 
                'establish the SqlCommand and DataAdapter and fill the table
                'the command and adapter must point to the RIGHT command, wich points to the corrected connection
                Dim cb As New SQLiteCommandBuilder(da)
                'Process any dirty records from the Update panel
                da.UpdateCommand = cb.GetUpdateCommand()
                da.Update(DataSet1.Tables("Dictionary"))
                Save = False
            Else
                'inserimento nuova word
                CreateNewWord()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            'refresh elenco
            Main.SearchDB("")
        End Try
    End Sub

    Private Sub CreateNewWord()
        Try
            'crea new word
            Dim strSQL As String = "SELECT * FROM Dictionary Order by Word"
            'Call the connection to the database through the class
            Tabella.ConnectionString = "Data Source=" & Main.FileDict
            'establish the SqlCommand and DataAdapter and fill the table
            da = Tabella.ExecuteQuery(strSQL)
            ' Loads the table so the command builder can derive the INSERT from this SELECT.
            da.Fill(DataSet1, "Dictionary")
            currID = "" 'reset ID
            Dim CurrentRow As DataRow
            ' Generate a new row of data in your DataTable.
            CurrentRow = DataSet1.Tables("Dictionary").NewRow()
            'Write data to your row in the DataTable.
            CurrentRow("Word") = TextBox1.Text
            CurrentRow("Translation") = TextBox2.Text

            ' Add the new row to your DataTable.
            DataSet1.Tables("Dictionary").Rows.Add(CurrentRow)

            'Process any dirty records from the Update panel
            Dim cb As New SQLiteCommandBuilder(da)
            ' The builder also supplies the INSERT that Update runs for the added row.
            da.UpdateCommand = cb.GetUpdateCommand()
            da.Update(DataSet1.Tables("Dictionary"))
            Save = False
            ' The next save becomes an update of this entry.
            NewWord = False
            'recupera valore ID inserito
            strSQL = "SELECT MAX(ID) as lastID FROM Dictionary WHERE Word=@word"
            Tabella.ConnectionString = "Data Source=" & Main.FileDict
            ' Removes the dictionary rows so the lastID row read next is Rows(0).
            DataSet1.Clear()
            da = Tabella.ExecuteQuery(strSQL)
            ' The parameter is attached after ExecuteQuery returns the adapter and before Fill
            ' runs the query.
            da.SelectCommand.Parameters.AddWithValue("@word", TextBox1.Text)
            da.Fill(DataSet1, "Dictionary")
            ' MAX always returns exactly one row, so Rows(0) exists. The same word can be stored
            ' more than once, so the highest ID for it is taken as the row just inserted.
            currID = DataSet1.Tables("Dictionary").Rows(0)("lastID").ToString
            VisualizzaDettaglio(currID)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' With RefreshOnly True, InizializzaBinding must already have run, because bmb is used here.
    ''' </summary>
    Public Sub VisualizzaDettaglio(ByVal selID As String, Optional ByVal RefreshOnly As Boolean = False)
        'legge il dettaglio e lo visualizza
        Try
            currID = selID
            Dim strSQL As String = "SELECT * FROM Dictionary WHERE ID=@id"
            'query string
            'Call the connection to the database through the class
            Tabella.ConnectionString = "Data Source=" & Main.FileDict
            'establish the SqlCommand and DataAdapter and fill the table
            DataSet1.Clear()
            da = Tabella.ExecuteQuery(strSQL)
            da.SelectCommand.Parameters.AddWithValue("@id", selID)
            da.Fill(DataSet1, "Dictionary")
            If Not RefreshOnly Then
                InizializzaBinding()
                Return
            End If
            ' Keeps the existing bindings. Calling InizializzaBinding again would add a second
            ' Text binding to each box, which throws.
            bmb.Position() = bmb.Position()     'refresh dati senza creare nuovo binding
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Sub

    Public Sub InizializzaBinding()
        'inizializza il binding
        Try
            bmb = Me.BindingContext(DataSet1, "Dictionary")

            TextBox1.DataBindings.Add("Text", DataSet1, "Dictionary.Word")
            TextBox2.DataBindings.Add("Text", DataSet1, "Dictionary.Translation")
            ' Moves past the end, where the position is clamped to the last row, and then back, so
            ' the first row is current and shown.
            bmb.Position() = bmb.Count()
            bmb.Position() = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Sub

    Public Sub aggNewWord()
        NewWord = True

    End Sub

    Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
        SaveWord()
    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            'resetta le info contenute nella textbox e ricarica
            ' declare local variables
            Dim messageBoxText, captionText As String
            ' generate the messagebox
            messageBoxText = "There are unsaved changes. Discard the changes and continue?"
            captionText = "Save changes"
            ' display the messagebox and grab the result 
            Dim result As DialogResult = MessageBox.Show(messageBoxText, captionText, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' process the result from the messagebox
            If result = Windows.Forms.DialogResult.Yes Then
                ' discard the changes and continue
                If NewWord Then
                    ' Clearing Save first stops FormClosing from asking a second time.
                    Save = False
                    Me.Close()
                Else
                    ' Reloads the stored row and drops the edits, which leaves nothing to save.
                    VisualizzaDettaglio(currID, True)
                    Save = False
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
        
    End Sub

    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once, one second after the form is created, then switches itself off. It clears Save so
    ''' that text changes raised while binding first fills the boxes are not taken for user edits.
    ''' </summary>
    Private Sub tmrAttesaIniziale_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAttesaIniziale.Tick
        Save = False
        tmrAttesaIniziale.Enabled = False
    End Sub
End Class
