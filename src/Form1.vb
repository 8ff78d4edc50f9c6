' Windows Forms front end that turns an HTML journal into rows of a Jet database table and lets
' the user mark, annotate, save and export them. At load, Form1_Load finds the journal path from
' path.txt or by browsing, copies the journal into the working directory, and Parse rewrites that
' copy as tab-separated date and entry lines. ImportJournal later reads that copy, merges it into
' the typed set DsDataSet2 and writes it through OleDbDataAdapter1. The handlers share DsDataSet2,
' OleDbConnection1 and the adapter, and the connection is opened once in Form1_Load, so every
' database button depends on that load having succeeded. Grid edits stay pending in DsDataSet2
' until a save, import or XML load writes them or Discard Changes reverts them, while the text
' exports query the database directly with the filter chosen in cmbFilter.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions

Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ''' <summary>
    ''' Working directory captured in Form1_Load; path.txt, the parsed journal copies and the .mdb
    ''' database are all resolved against it, so starting the program from another directory changes
    ''' which files it uses.
    ''' </summary>
    Dim AppDir As String
    ''' <summary>
    ''' Replaced in Form1_Load by OleDbConnection2, so the adapter's commands, DbComUpdateDay and
    ''' the DELETE commands built below all run on that one connection, which stays open for the
    ''' life of the form.
    ''' </summary>
    Dim OleDbConnection1 As OleDbConnection = New OleDbConnection
    ''' <summary>
    ''' The copy of the journal that Parse rewrites and ImportJournal reads.
    ''' </summary>
    Dim SourceTextFile As String

    ''' <summary>
    ''' STAThread puts the UI thread in a single-threaded apartment, which Windows Forms needs for
    ''' the common file dialogs; Application.Run then pumps messages until Form1 closes.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    ''' <summary>
    ''' Writes every pending insert, update and delete in DsDataSet2 through OleDbDataAdapter1, then
    ''' reports the first row the database refused, if any.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        '############################################################
        '###               SAVE CHANGES BUTTON
        '############################################################

        Try
            ' Modified, added and deleted rows are all pending changes that Update writes.
            If DsDataSet2.HasChanges() Then
                ' Update accepts the changes on DsDataSet2 itself, so nothing saved stays pending.
                ' ContinueUpdateOnError leaves the rows the database refuses pending, in error.
                OleDbDataAdapter1.Update(DsDataSet2)
                ' Only the first refused row's message is shown, and throwing skips the caption
                ' reset below, so the caption stays as it was.
                If DsDataSet2.HasErrors Then Throw New DataException(DsDataSet2.TabDelimJournal.GetErrors()(0).RowError)
                MsgBox("Changes saved successfully.", MsgBoxStyle.OKOnly, "Save Changes")
            Else
                MsgBox("No changes to save.", MsgBoxStyle.OKOnly, "Save Changes")
            End If
            ' The lowercase caption is the state DataGrid1_CurrentCellChanged uses when no
            ' modified rows are pending.
            btnSave.Text = "Save Changes"

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        '############################################################
        '###               GET NEW ENTRIES BUTTON
        '############################################################
        ImportJournal()
    End Sub

    ''' <summary>
    ''' Loads the parsed journal copy named by SourceTextFile into a throwaway DataSet shaped like
    ''' the TabDelimJournal table, merges it into DsDataSet2, writes it to the database and reloads
    ''' DsDataSet2 from the database. Because the adapter sends every pending change, unsaved grid
    ''' edits are written along with the new rows. The copy is only parsed at load and when a new
    ''' path is chosen, so the import reflects the journal as it was at that moment.
    ''' </summary>
    Private Sub ImportJournal()
        '############################################################
        '###               IMPORT JOURNAL SUBROUTINE
        '############################################################
        Dim NewRecords As DataSet = New DataSet
        Dim NRow As DataRow
        Dim NTable As DataTable
        Dim intCount As Integer = 0
        Dim strfield As String
        Dim blnFailed As Boolean = False
        Dim sr As StreamReader = New StreamReader(SourceTextFile)

        ' Create DataSet
        With NewRecords
            .DataSetName = "Journal"
            .Namespace = "JournalNS"

            ' Create Table
            .Tables.Add("TabDelimJournal")

            ' Add Columns
            .Tables(0).Columns.Add("EntryDate", Type.GetType("System.String"))
            .Tables(0).Columns.Add("Entry", Type.GetType("System.String"))
            .Tables(0).Columns.Add("DayOfEntry", Type.GetType("System.Int16"))
            .Tables(0).Columns.Add("Notes", Type.GetType("System.String"))
            .Tables(0).Columns.Add("DoneFlag", Type.GetType("System.Boolean"))

        End With

        Try
            sr.BaseStream.Seek(0, SeekOrigin.Begin)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

        NTable = NewRecords.Tables(0)

        ' Loop thru text file reading lines
        While sr.Peek > -1
            NRow = NTable.NewRow()

            ' Split string on tab
            Dim row() As String = sr.ReadLine.Split(vbTab)

            ' Add each array item to the dataset
            For Each strfield In row
                ' Fields fill columns by position, so the column order above sends the first
                ' tab-separated field to EntryDate and the second to Entry; Parse writes exactly
                ' these two per line, leaving DayOfEntry, Notes and DoneFlag as DBNull.
                NRow.Item(intCount) = strfield
                intCount = intCount + 1
            Next

            ' Reset count
            intCount = 0

            ' Add row to dataset
            NTable.Rows.Add(NRow)
        End While
        sr.Close()
        sr = Nothing

        Try
            ' A failing Merge is shown, and the import goes on with whatever was merged.
            DsDataSet2.Merge(NewRecords)
        Catch ex As Exception
            MsgBox(ex.ToString())
            blnFailed = True
        End Try

        ' Update dataset
        Try

            ' ContinueUpdateOnError skips the rows the database refuses and writes the rest. A
            ' refused row whose entry the database holds is a duplicate; any other was not stored.
            OleDbDataAdapter1.Update(DsDataSet2)
            ' Built after Update, when rows just inserted have turned Unchanged alongside those
            ' loaded by Fill, so the view covers everything the database now holds. Example: if
            ' the file lists the same date and entry twice and the database refuses the second
            ' copy, Find locates the first, so the second counts as a duplicate.
            Dim dvHeld As New DataView(DsDataSet2.TabDelimJournal, "", "EntryDate, Entry", DataViewRowState.Unchanged)
            For Each NRow In DsDataSet2.TabDelimJournal.GetErrors()
                ' Find matches both sort keys in order and returns -1 when no held row has this
                ' date and entry; only the first such row is reported.
                If dvHeld.Find(New Object() {NRow("EntryDate"), NRow("Entry")}) < 0 Then Throw New DataException(NRow.RowError)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString())
            blnFailed = True
        End Try

        ' DbComUpdateDay runs on the shared connection even when the import failed, and before the
        ' reload so its changes appear in the refilled set.
        DbComUpdateDay.ExecuteNonQuery()
        ' Clearing and refilling drops refused rows and any pending edits they carried, so
        ' DsDataSet2 and the grid show only what the database holds.
        DsDataSet2.Clear()
        OleDbDataAdapter1.Fill(DsDataSet2)
        ' The success message appears only when neither the merge nor the write failed; each
        ' failure has already shown its own message.
        If Not blnFailed Then MessageBox.Show("Non-duplicate journal entries added from " & labPath.Text & ".", "Get New Entries", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Rewrites SourceTextFile, which holds the whole journal as one line of HTML, as one line per
    ''' entry: its date, a tab and its text. Tags cut the journal into pieces; a piece ending in
    ''' "(Day N)" is a date, and the pieces after it, up to the next date, are its text.
    ''' </summary>
    Private Sub Parse()
        '############################################################
        '###               PARSE JOURNAL SUBROUTINE
        '############################################################
        Dim lnum As Integer = FreeFile()
        Dim ltextinput As String = ""
        Dim lpiece As String
        Dim ldate As String = ""
        Dim lentry As String = ""

        ' LineInput drops line breaks, so the lines are joined with nothing between them and the
        ' whole file becomes one string; a word split across two lines in the HTML is joined
        ' without a space.
        FileOpen(lnum, SourceTextFile, OpenMode.Input)
        Do Until EOF(lnum)
            ltextinput = ltextinput & LineInput(lnum)
        Loop
        FileClose(lnum)

        lnum = FreeFile()
        ' Reopening for output empties SourceTextFile, so the read above has to be finished and
        ' closed first.
        FileOpen(lnum, SourceTextFile, OpenMode.Output)

        ' Example: "<p>Day One (Day 1)</p><p>Arrived.</p><p>Met a guide.</p><p>Day Two (Day
        ' 2)</p>" yields one line, "Day One (Day 1)", a tab, "Arrived. Met a guide."; Day Two has
        ' no text, so nothing is written for it.
        For Each lpiece In Regex.Split(ltextinput, "<[^>]*>")
            ' Tabs become spaces so each output line has exactly one tab, between date and text,
            ' which ImportJournal splits on.
            lpiece = Trim(Replace(System.Net.WebUtility.HtmlDecode(lpiece), vbTab, " "))
            If Regex.IsMatch(lpiece, "\(Day \d+\)$") Then
                ' A date ends the entry before it; text before the first date is dropped.
                If lentry <> "" Then PrintLine(lnum, ldate & vbTab & lentry)
                ldate = lpiece
                lentry = ""
            ElseIf lpiece <> "" And ldate <> "" Then
                ' Trim removes the leading space added while lentry is still empty; pieces left
                ' empty between adjacent tags never reach here.
                lentry = Trim(lentry & " " & lpiece)
            End If
        Next
        ' Flushes the last entry, which no later date closes.
        If lentry <> "" Then PrintLine(lnum, ldate & vbTab & lentry)

        FileClose(lnum)
    End Sub

    ''' <summary>
    ''' Lets the user pick a new journal, stores its path in path.txt for the next start, and
    ''' re-parses a copy into TabDelimJournal.txt, pointing SourceTextFile at it for the next
    ''' import; nothing is imported here.
    ''' </summary>
    Private Sub btnSetFileLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetFileLoc.Click
        '############################################################
        '###               SET JOURNAL PATH BUTTON
        '############################################################
        Dim lnum As Integer = FreeFile()
        Dim ltextinput As String

        OpenFileDialog1.Title = "Browse to Journal"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Mid from position Len-10 keeps the last 11 characters, the length of "Journal.htm";
            ' for "C:\Games\Journal.htm" (20 characters) it starts at 10 and yields "Journal.htm".
            If Mid(OpenFileDialog1.FileName, Len(OpenFileDialog1.FileName) - 10) = "Journal.htm" Then

                labPath.Text = OpenFileDialog1.FileName

                ' Write settings
                lnum = FreeFile()
                FileOpen(lnum, AppDir & "\path.txt", OpenMode.Output)
                ' Print writes the path without a line break; Form1_Load reads it back by joining
                ' lines.
                Print(lnum, OpenFileDialog1.FileName)
                FileClose(lnum)

                ltextinput = ""
                lnum = FreeFile()
                FileOpen(lnum, labPath.Text, OpenMode.Input)

                Do Until EOF(lnum)
                    ltextinput = ltextinput & LineInput(lnum)
                Loop

                FileClose(lnum)

                lnum = FreeFile()
                FileOpen(lnum, AppDir & "\TabDelimJournal.txt", OpenMode.Output)
                ' The journal's lines were joined with no breaks and Print adds none, so the copy
                ' is a single line for Parse.
                Print(lnum, ltextinput)
                FileClose(lnum)

                SourceTextFile = AppDir & "\TabDelimJournal.txt"
                Parse()

            Else : MsgBox("The selected file is not a compatible journal.")
                labPath.Text = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the saved journal path, asking for one until a file ending in Journal.htm is chosen,
    ''' parses a copy into import.txt, styles the grid, then opens the database and fills
    ''' DsDataSet2.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '############################################################
        '###           FORM LOADS   *****   FORM LOADS
        '############################################################

        AppDir = System.Environment.CurrentDirectory

        Dim lpath As String
        Dim lnum As Integer = FreeFile()
        Dim ltextinput As String
        Dim dgTableStyle As DataGridTableStyle

        ' path.txt holds one path written by Print; joining lines with LineInput recovers it, and
        ' an empty file leaves labPath blank, which starts the browse loop below.
        FileOpen(lnum, AppDir & "\path.txt", OpenMode.Input)
        Do Until EOF(lnum)
            lpath = lpath & LineInput(lnum)
        Loop
        FileClose(lnum)

        labPath.Text = lpath

        While labPath.Text = ""
            MsgBox("You must specify the location of your Morrowind 'Journal.htm' file. Prepare to browse to the file.")
            OpenFileDialog1.Title = "Browse to Journal.htm"
            ' Cancel ends the whole program with End, so it never goes on without a journal path.
            If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then End
            ' The same 11-character name check as btnSetFileLoc_Click; any other file clears
            ' labPath and the loop asks again.
            If Mid(OpenFileDialog1.FileName, Len(OpenFileDialog1.FileName) - 10) = "Journal.htm" Then

                labPath.Text = OpenFileDialog1.FileName

                ' Write settings
                lnum = FreeFile()
                FileOpen(lnum, AppDir & "\path.txt", OpenMode.Output)
                Print(lnum, OpenFileDialog1.FileName)
                FileClose(lnum)

            Else : MsgBox("The selected file is incompatible.")
                labPath.Text = ""
            End If
        End While

        ltextinput = ""
        lnum = FreeFile()
        FileOpen(lnum, labPath.Text, OpenMode.Input)

        Do Until EOF(lnum)
            ltextinput = ltextinput & LineInput(lnum)
        Loop

        FileClose(lnum)

        lnum = FreeFile()
        FileOpen(lnum, AppDir & "\import.txt", OpenMode.Output)
        Print(lnum, ltextinput)
        FileClose(lnum)

        SourceTextFile = AppDir & "\import.txt"
        ' Parsing at start leaves Get New Entries a tab-separated copy ready to read.
        Parse()

        ' The style applies to the TabDelimJournal table through MappingName; the column styles
        ' below are looked up by column name.
        dgTableStyle = New DataGridTableStyle
        dgTableStyle.MappingName = "TabDelimJournal"
        DataGrid1.TableStyles.Add(dgTableStyle)

        DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles("DayOfEntry").HeaderText = "Day"
        DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles("DayOfEntry").Width = 47
        DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles("DoneFlag").HeaderText = "Done?"
        DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles("DoneFlag").Width = 47
        DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles("Entry").Width = 450
        ' Width 0 keeps EntryDate out of view while it stays in the data for saves and duplicate
        ' checks.
        DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles("EntryDate").Width = 0
        DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles("Notes").Width = 235
        DataGrid1.TableStyles("TabDelimJournal").PreferredRowHeight = 45
        DataGrid1.TableStyles("TabDelimJournal").AlternatingBackColor = Color.Ivory

        Try
            ' The designer's OleDbConnection2 is taken over and given a connection string built
            ' from AppDir, which must be set before Open.
            OleDbConnection1 = OleDbConnection2
            OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & AppDir & "\MorrowindJournal.mdb"
            OleDbConnection1.Open()

            ' All four adapter commands and DbComUpdateDay are pointed at the same open connection
            ' so Fill, Update and the day command share it.
            OleDbDataAdapter1.SelectCommand.Connection = OleDbConnection1
            OleDbDataAdapter1.DeleteCommand.Connection = OleDbConnection1
            OleDbDataAdapter1.UpdateCommand.Connection = OleDbConnection1
            OleDbDataAdapter1.InsertCommand.Connection = OleDbConnection1

            DbComUpdateDay.Connection = OleDbConnection1

            ' Clearing first keeps Fill from adding to rows already held.
            DsDataSet2.Clear()
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

        ' Fill has its own Try, so after a failed connection it shows a second error and the grid
        ' starts empty.
        Try
            OleDbDataAdapter1.Fill(DsDataSet2)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '############################################################
        '###               PRINT NOT DONE BUTTON
        '############################################################

    End Sub

    Private Sub btnPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAll.Click
        '############################################################
        '###               PRINT ALL BUTTON
        '############################################################

    End Sub

    ''' <summary>
    ''' Deletes every row directly in the database, then empties DsDataSet2; Clear removes rows
    ''' without marking them deleted, so no later Update sends deletes, and any unsaved edits are
    ''' dropped too.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        '############################################################
        '###               CLEAR DATABASE BUTTON
        '############################################################
        Dim DbComDeleteAll As OleDbCommand
        Dim strMessage As String
        Dim strTitle As String

        strMessage = "Are you sure you want to delete all of the entries in the current database?"
        strTitle = "Clear Database"

        If MessageBox.Show(strMessage, strTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then


            ' "DELETE TabDelimJournal.* FROM TabDelimJournal" is the Jet form for deleting all
            ' rows of the table.
            DbComDeleteAll = New OleDbCommand("DELETE TabDelimJournal.* " & "FROM TabDelimJournal", OleDbConnection1)
            DbComDeleteAll.ExecuteNonQuery()
            DsDataSet2.Clear()
            MessageBox.Show("Database cleared.", "Clear Database", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Writes the rows currently in DsDataSet2, unsaved edits included, as plain XML without a
    ''' schema; btnLoadXML_Click reads this form back into a clone of the same typed set.
    ''' </summary>
    Private Sub btnSaveToXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveToXML.Click
        '############################################################
        '###               EXPORT TO XML BUTTON
        '############################################################
        Dim fileName As String

        fileName = ""
        SaveFileDialog1.Filter = "XML Files (*.xml)|*.xml"
        SaveFileDialog1.Title = "Export to XML - Choose a filename"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            fileName = SaveFileDialog1.FileName
            If fileName <> "" Then
                'Write xml
                DsDataSet2.WriteXml(fileName)
                MessageBox.Show("Database exported to " & SaveFileDialog1.FileName & ".", "Export to XML", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces the whole table with an XML file's contents: read into a schema-only clone, delete
    ''' everything in the database, merge into the emptied DsDataSet2, and insert through the
    ''' adapter.
    ''' </summary>
    Private Sub btnLoadXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadXML.Click
        '############################################################
        '###               LOAD FROM XML BUTTON
        '############################################################
        Dim strMessage As String
        Dim strTitle As String
        Dim fileName As String

        strMessage = "Are you sure you want to clear the current database and load data from an XML file?"
        strTitle = "Load from XML"

        If MessageBox.Show(strMessage, strTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then

            fileName = ""

            OpenFileDialog1.Title = "Load from XML - Choose a file"
            ' OpenFileDialog1 is shared with the journal browsing, and the Title and Filter set
            ' here stay on it afterwards.
            OpenFileDialog1.Filter = "XML Files (*.xml)|*.xml"

            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                fileName = OpenFileDialog1.FileName

                If fileName <> "" Then
                    ' The file is read before the database is emptied, so one that fails to load
                    ' leaves both as they were.
                    Dim dsXml As DataSet = DsDataSet2.Clone()
                    Try
                        dsXml.ReadXml(fileName)
                    Catch ex As Exception
                        MsgBox(ex.ToString())
                        Exit Sub
                    End Try
                    Dim DbComDeleteAll As OleDbCommand = New OleDbCommand("DELETE TabDelimJournal.* " & "FROM TabDelimJournal", OleDbConnection1)
                    DbComDeleteAll.ExecuteNonQuery()
                    DsDataSet2.Clear()
                    ' Rows read from plain XML arrive as Added and Merge keeps their state, so the
                    ' Update below inserts all of them.
                    DsDataSet2.Merge(dsXml)

                    Try
                        ' ContinueUpdateOnError leaves the rows the database refuses pending, in error.
                        OleDbDataAdapter1.Update(DsDataSet2)
                        ' The database was already emptied, so a row refused here is absent from
                        ' it while it stays pending in DsDataSet2.
                        If DsDataSet2.HasErrors Then Throw New DataException(DsDataSet2.TabDelimJournal.GetErrors()(0).RowError)
                        MessageBox.Show(fileName & " loaded.", "Load from XML", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As Exception
                        MsgBox(ex.ToString())
                    End Try
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The uppercase caption marks unsaved modified rows; btnSave_Click also saves added and deleted ones.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        '############################################################
        '###           DATAGRID CELL HAS CHANGED
        '############################################################

        If (Not DsDataSet2.HasChanges(DataRowState.Modified)) Then
            btnSave.Text = "Save Changes"
        Else
            btnSave.Text = "SAVE CHANGES"
        End If

    End Sub

    ''' <summary>
    ''' Rebinds DataGrid1 to one of three views by index; indexes 1 and 2 also pick the done and
    ''' not-done queries in both text exports, so the combo's item order must match both. Index -1
    ''' changes nothing.
    ''' </summary>
    Private Sub cmbFilter_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFilter.SelectionChangeCommitted
        '############################################################
        '###               FILTER COMBO WAS CHANGED
        '############################################################

        Select Case cmbFilter.SelectedIndex
            Case 0
                cmbFilter.Text = "Show All"
                DataGrid1.DataSource = dvAll
            Case 1
                cmbFilter.Text = "Done Only"
                DataGrid1.DataSource = dvDone
            Case 2
                cmbFilter.Text = "Not Done Only"
                DataGrid1.DataSource = dvNotDone
        End Select
    End Sub

    ''' <summary>
    ''' Exports through SaveRecordsetAsTabDelimited with the current cmbFilter choice.
    ''' </summary>
    Private Sub btnSaveAsText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAsText.Click
        '############################################################
        '###               SAVE AS DELIMITED TEXT BUTTON
        '############################################################
        Dim fileName As String
        Dim FileNumber As Integer

        fileName = ""

        SaveFileDialog1.Title = "Save as Delimitted Text"
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            fileName = SaveFileDialog1.FileName
            If fileName <> "" Then
                SaveRecordsetAsTabDelimited(SaveFileDialog1.FileName, DsDataSet2)
                FileClose(FileNumber)
                MessageBox.Show(SaveFileDialog1.FileName & " saved as tab-delimited text.", "Save as Delimitted Text", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes one line per database row matching the cmbFilter choice, ordered by DayOfEntry; rows
    ''' are read from the database, so unsaved edits in DsDataSet2 are not exported. Fields go by
    ''' ordinal: 4 as Int16, 0, 1, "DONE" or nothing for Boolean 2, then 5 and 3, tab-separated,
    ''' with NULL giving an empty field.
    ''' </summary>
    Sub SaveRecordsetAsTabDelimited(ByVal Filename As String, ByVal rst As DataSet)
        '############################################################
        '###               EXPORT TO DELIMITED TEXT FUNCTION
        '############################################################

        Dim FileNumber As Long
        Const EI_BOOLEAN_TRUE As Integer = -1
        Dim rstOC As OleDbCommand
        Dim lstr As String

        ' Open the file.
        FileNumber = FreeFile()
        FileOpen(FileNumber, Filename, OpenMode.Output)

        rstOC = OleDbConnection1.CreateCommand

        Select Case cmbFilter.SelectedIndex
            Case 1
                rstOC.CommandText = "SELECT * FROM TabDelimJournal WHERE DoneFlag=TRUE ORDER BY DayOfEntry"
            Case 2
                rstOC.CommandText = "SELECT * FROM TabDelimJournal WHERE DoneFlag=FALSE ORDER BY DayOfEntry"
            Case Else
                rstOC.CommandText = "SELECT * FROM TabDelimJournal ORDER BY DayOfEntry"
        End Select

        Dim rstOR As OleDbDataReader = rstOC.ExecuteReader()

        While rstOR.Read()

            If Not rstOR.IsDBNull(4) Then
                lstr = lstr & rstOR.GetInt16(4) & vbTab
            Else : lstr = lstr & vbTab
            End If
            If Not rstOR.IsDBNull(0) Then
                lstr = lstr & rstOR.GetString(0) & vbTab
            Else : lstr = lstr & vbTab
            End If
            If Not rstOR.IsDBNull(1) Then
                lstr = lstr & rstOR.GetString(1) & vbTab
            Else : lstr = lstr & vbTab
            End If

            If Not rstOR.IsDBNull(2) Then
                ' Comparing True with -1 converts True to its VB numeric value, -1, so this holds
                ' exactly when the flag is set.
                If rstOR.GetBoolean(2) = EI_BOOLEAN_TRUE Then
                    lstr = lstr & "DONE" & vbTab
                Else : lstr = lstr & vbTab
                End If
            Else : lstr = lstr & vbTab
            End If
            If Not rstOR.IsDBNull(5) Then
                lstr = lstr & rstOR.GetString(5) & vbTab
            Else : lstr = lstr & vbTab
            End If
            ' Example: ordinal 4 = 3, 0 = "A", 1 = "B", 2 = True, 5 NULL, 3 = "note" gives "3",
            ' "A", "B", "DONE", "", "note" joined by tabs.
            If Not rstOR.IsDBNull(3) Then
                lstr = lstr & rstOR.GetString(3)
            Else : lstr = lstr & ""
            End If

            Try
                PrintLine(FileNumber, lstr)
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                ' Reset in Finally so the next row starts from an empty line even when writing
                ' failed.
                lstr = ""
            End Try

        End While
        rstOR.Close()
        FileClose(FileNumber)

    End Sub

    ''' <summary>
    ''' Same query and filter as the tab-delimited export, but each row becomes a block: ordinal 0,
    ''' a DONE marker and "Location: " with ordinal 5 on one line, then ordinal 1, then "Note: "
    ''' with ordinal 3. Lines end in LF alone, and Print adds no break of its own.
    ''' </summary>
    Sub SaveRecordsetAsFormattedText(ByVal Filename As String, ByVal rst As DataSet)
        '############################################################
        '###               SAVE AS FORMATTED TEXT FUNCTION
        '############################################################

        Dim FileNumber As Long
        Const EI_BOOLEAN_TRUE As Integer = -1
        Dim rstOC As OleDbCommand
        Dim lstr As String

        ' Open the file.
        FileNumber = FreeFile()
        FileOpen(FileNumber, Filename, OpenMode.Output)

        rstOC = OleDbConnection1.CreateCommand

        Select Case cmbFilter.SelectedIndex
            Case 1
                rstOC.CommandText = "SELECT * FROM TabDelimJournal WHERE DoneFlag=TRUE ORDER BY DayOfEntry"
            Case 2
                rstOC.CommandText = "SELECT * FROM TabDelimJournal WHERE DoneFlag=FALSE ORDER BY DayOfEntry"
            Case Else
                rstOC.CommandText = "SELECT * FROM TabDelimJournal ORDER BY DayOfEntry"
        End Select

        Dim rstOR As OleDbDataReader = rstOC.ExecuteReader()

        While rstOR.Read()

            If Not rstOR.IsDBNull(0) Then
                lstr = lstr & rstOR.GetString(0) & vbTab
            Else : lstr = lstr & vbTab
            End If

            If Not rstOR.IsDBNull(2) Then
                If rstOR.GetBoolean(2) = EI_BOOLEAN_TRUE Then
                    lstr = lstr & "DONE" & vbTab & vbTab
                Else : lstr = lstr & vbTab & vbTab
                End If
            Else : lstr = lstr & vbTab & vbTab
            End If

            If Not rstOR.IsDBNull(5) Then
                lstr = lstr & "Location: " & rstOR.GetString(5) & Chr(10)
            Else : lstr = lstr & Chr(10)
            End If

            If Not rstOR.IsDBNull(1) Then
                lstr = lstr & rstOR.GetString(1) & Chr(10)
            Else : lstr = lstr & Chr(10)
            End If

            If Not rstOR.IsDBNull(3) Then
                ' Example: 0 = "A", flag True, 5 = "B", 1 = "C", 3 NULL gives "A", tab, "DONE",
                ' two tabs, "Location: B", LF, "C", LF, LF; with a note "N" the end is "C", LF,
                ' "Note: N", LF, LF, so every block ends in a blank line.
                lstr = lstr & "Note: " & rstOR.GetString(3) & Chr(10) & Chr(10)
            Else : lstr = lstr & Chr(10)
            End If

            Try
                Print(FileNumber, lstr)
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                lstr = ""
            End Try

        End While
        rstOR.Close()
        FileClose(FileNumber)

    End Sub

    Private Sub btnDiscardChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscardChanges.Click
        '############################################################
        '###               DISCARD CHANGES BUTTON
        '############################################################

        btnSave.Text = "Save Changes"
        ' RejectChanges restores modified rows, brings back deleted ones and removes added ones
        ' across DsDataSet2, returning the grid to its last saved or filled state, which the
        ' lowercase caption reflects.
        DsDataSet2.RejectChanges()
        MessageBox.Show("Changes discarded.")
    End Sub

    ''' <summary>
    ''' Exports through SaveRecordsetAsFormattedText with the current cmbFilter choice.
    ''' </summary>
    Private Sub btnSaveAsFormattedText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAsFormattedText.Click
        '############################################################
        '###               SAVE AS FORMATTED TEXT BUTTON
        '############################################################
        Dim fileName As String
        Dim FileNumber As Integer

        fileName = ""

        SaveFileDialog1.Title = "Save as Formatted Text"
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            fileName = SaveFileDialog1.FileName
            If fileName <> "" Then
                SaveRecordsetAsFormattedText(SaveFileDialog1.FileName, DsDataSet2)
                FileClose(FileNumber)
                MessageBox.Show(SaveFileDialog1.FileName & " saved as formatted text.", "Save as Formatted Text", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub
End Class
