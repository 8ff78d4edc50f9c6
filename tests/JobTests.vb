''' <summary>
''' One test for each thing the window does, run as its user runs it.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub Start_ParsesTheJournalStylesTheGridAndFillsItFromTheDatabase()
        ' Session writes the three-entry Journal.htm and starts the form before any click. So
        ' import.txt must already hold one date-tab-text line per entry, and the two entries dated
        ' Day 1 stay two lines.
        Using session As New Session(Session.Journal(Session.Three))
            Assert.Equal({"16 Last Seed (Day 1)" & vbTab & "I have been released from prison.",
                          "16 Last Seed (Day 1)" & vbTab & "Fargoth asked me to find his ring.",
                          "18 Last Seed (Day 3)" & vbTab & "Caius told me to join the Fighters Guild."},
                         File.ReadAllLines(Path.Combine(session.Folder, "import.txt")))
            ' The styles are found under the table name, and their mapping names must follow the
            ' data set's column order.
            Dim styles As GridColumnStylesCollection = session.Form.DataGrid1.TableStyles("TabDelimJournal").GridColumnStyles
            Assert.Equal({"DayOfEntry", "DoneFlag", "Entry", "EntryDate", "Location", "Notes"}, styles.Cast(Of DataGridColumnStyle).Select(Function(style) style.MappingName))
            Assert.Equal("Day", styles("DayOfEntry").HeaderText)
            Assert.Equal("Done?", styles("DoneFlag").HeaderText)
            ' A width of 0 hides EntryDate in the grid. The save test later adds a row with no
            ' date, as typing in the grid would.
            Assert.Equal(0, styles("EntryDate").Width)

            ' After an import and a fresh start, dvAll shows the three stored rows. Messages is
            ' cleared by Start, so an empty list means starting opened no message box.
            session.Click(session.Form.btnImport, "OK")
            session.Start()
            Assert.Empty(session.Messages)
            Assert.Equal(3, session.Form.dvAll.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SetJournalPath_WritesPathTxtAndParsesTheChosenJournalForGetNewEntries()
        Using session As New Session(Session.Journal(Session.Three))
            ' The second journal sits in a subfolder, so its path differs from the one path.txt
            ' held before.
            Dim other As String = Path.Combine(session.Folder, "Other", "Journal.htm")
            Directory.CreateDirectory(Path.GetDirectoryName(other))
            File.WriteAllText(other, Session.Journal("1 Hearthfire (Day 40)", "A new journal."))

            ' The single answer fills the open file dialog. The label and path.txt take the chosen
            ' path, and TabDelimJournal.txt holds the parse of the new journal as one line ending
            ' in CR LF.
            session.Click(session.Form.btnSetFileLoc, other)
            Assert.Equal(other, session.Form.labPath.Text)
            Assert.Equal(other, session.Read("path.txt"))
            Assert.Equal("1 Hearthfire (Day 40)" & vbTab & "A new journal." & vbCrLf, session.Read("TabDelimJournal.txt"))

            ' Import now reads the chosen journal, so the one stored row is its entry and none of
            ' the three from the folder's own Journal.htm.
            session.Click(session.Form.btnImport, "OK")
            Assert.Equal("A new journal.", Assert.Single(session.Rows())("Entry"))
        End Using
    End Sub

    <Fact>
    Public Sub GetNewEntries_AddsTheEntriesNotHeldAndKeepsDoneMarksAndNotes()
        Using session As New Session(Session.Journal(Session.Three))
            ' The first import stores all three entries, and both entries sharing the Day 1 date
            ' are kept, giving days 1, 1, 3.
            session.Click(session.Form.btnImport, "OK")
            Assert.Equal({"Non-duplicate journal entries added from " & session.JournalFile & "."}, session.Messages)
            Assert.Equal({1S, 1S, 3S}, session.Rows().Select(Function(row) row("DayOfEntry")))

            ' Rows() orders by day and then entry, so index 2 is the Day 3 entry.
            MarkDone(session, 2, "Ask at the guild")

            ' The rewritten journal holds the old three entries plus two new ones. After the
            ' restart and import, only days 5 and 12 are added, so the count goes from 3 to 5. The
            ' Day 3 row keeps its done mark and note, and "(Day 12)" reads as the two-digit day
            ' 12.
            File.WriteAllText(session.JournalFile, Session.Journal(Session.Three.Concat({"20 Last Seed (Day 5)", "I found the ring.", "21 Last Seed (Day 12)", "Kill the rats."}).ToArray()))
            session.Start()
            session.Click(session.Form.btnImport, "OK")
            Dim rows As DataRow() = session.Rows()
            Assert.Equal({1S, 1S, 3S, 5S, 12S}, rows.Select(Function(row) row("DayOfEntry")))
            Assert.Equal({False, False, True, False, False}, rows.Select(Function(row) row("DoneFlag")))
            Assert.Equal("Ask at the guild", rows(2)("Notes"))

            ' The trigger aborts every insert, so the next import fails. The test expects a single
            ' message carrying SQLite's "refused" text and the data set still at five rows, not
            ' six.
            Using refuse As Common.DbCommand = session.Form.OleDbConnection2.CreateCommand()
                refuse.CommandText = "CREATE TRIGGER Refuse BEFORE INSERT ON TabDelimJournal BEGIN SELECT RAISE(ABORT, 'refused'); END"
                refuse.ExecuteNonQuery()
            End Using
            File.WriteAllText(session.JournalFile, Session.Journal(Session.Three.Concat({"20 Last Seed (Day 5)", "I found the ring.", "21 Last Seed (Day 12)", "Kill the rats.", "22 Last Seed (Day 13)", "Not stored."}).ToArray()))
            session.Start()
            session.Click(session.Form.btnImport, "OK")
            Assert.Contains("refused", Assert.Single(session.Messages))
            Assert.Equal(5, session.Rows().Length)
        End Using
    End Sub

    <Fact>
    Public Sub Edit_TurnsTheSaveCaptionToPending()
        Using session As Session = Imported()
            ' Changing a value and then moving the grid's current cell is what the test expects to
            ' turn the caption into capitals, against the mixed-case "Save Changes" checked in the
            ' save test.
            session.Rows()(0)("Notes") = "pending"
            session.Form.DataGrid1.CurrentCell = New DataGridCell(1, 0)
            Assert.Equal("SAVE CHANGES", session.Form.btnSave.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SaveChanges_SavesEveryEditAndLeavesNothingPending()
        Using session As Session = Imported()
            session.Rows()(0)("Notes") = "first"
            session.Click(session.Form.btnSave, "OK")
            Assert.Equal({"Changes saved successfully."}, session.Messages)

            ' Two edits saved together give one success message. A second click with nothing
            ' pending gives "No changes to save." and sets the caption back to mixed case.
            session.Rows()(0)("Notes") = "second"
            session.Rows()(1)("DoneFlag") = True
            session.Click(session.Form.btnSave, "OK")
            Assert.Equal({"Changes saved successfully."}, session.Messages)
            session.Click(session.Form.btnSave, "OK")
            Assert.Equal({"No changes to save."}, session.Messages)
            Assert.Equal("Save Changes", session.Form.btnSave.Text)

            ' A deleted row counts as a change, so this save reports success.
            session.Rows()(2).Delete()
            session.Click(session.Form.btnSave, "OK")
            Assert.Equal({"Changes saved successfully."}, session.Messages)
            ' Rows.Add fills DayOfEntry with null, DoneFlag with False and Entry with the text,
            ' leaving EntryDate, Location and Notes null. The test expects the save then to show
            ' one message that is not the success text.
            session.Form.DsDataSet2.TabDelimJournal.Rows.Add(Nothing, False, "Typed in the grid, where the date is hidden")
            session.Click(session.Form.btnSave, "OK")
            Assert.DoesNotContain("Changes saved successfully.", Assert.Single(session.Messages))

            ' After the restart, only what reached the database remains: three rows minus the
            ' deleted one gives 2, and the unsaved grid row is gone. With the Day 3 row deleted,
            ' the two Day 1 rows sort by entry text, so indexes 0 and 1 still name the rows edited
            ' before.
            session.Start()
            Assert.Equal(2, session.Rows().Length)
            Assert.Equal("second", session.Rows()(0)("Notes"))
            Assert.True(session.Rows()(1)("DoneFlag"))
        End Using
    End Sub

    <Fact>
    Public Sub DiscardChanges_RestoresTheRowsAsLastSaved()
        Using session As Session = Imported()
            session.Rows()(0)("Notes") = "kept"
            session.Click(session.Form.btnSave, "OK")
            ' Discard goes back to the last save, so "kept" returns and "dropped" is lost.
            session.Rows()(0)("Notes") = "dropped"
            session.Click(session.Form.btnDiscardChanges, "OK")
            Assert.Equal({"Changes discarded."}, session.Messages)
            Assert.Equal("kept", session.Rows()(0)("Notes"))
        End Using
    End Sub

    <Fact>
    Public Sub Filter_SwitchesTheGridBetweenTheViews()
        Using session As Session = Imported()
            For Each view As DataView In {session.Form.dvDone, session.Form.dvNotDone, session.Form.dvAll}
                ' Each pass moves one item on, wrapping with Mod. From index 0 with three items,
                ' the passes select 1, 2 and then 0, which the test pairs with the done, not-done
                ' and all views.
                session.Form.cmbFilter.SelectedIndex = (session.Form.cmbFilter.SelectedIndex + 1) Mod session.Form.cmbFilter.Items.Count
                ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the
                ' protected OnSelectionChangeCommitted is invoked by reflection to fire it as a
                ' user's pick would.
                session.Form.cmbFilter.GetType().GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(session.Form.cmbFilter, {EventArgs.Empty})
                Assert.Same(view, session.Form.DataGrid1.DataSource)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ClearDatabase_DeletesEveryEntryAfterYesOnly()
        Using session As Session = Imported()
            session.Click(session.Form.btnClear, "No")
            Assert.Equal(3, session.Rows().Length)

            ' Yes is followed by an OK, and the test reads the second message, so Messages(0) is
            ' the confirmation question.
            session.Click(session.Form.btnClear, "Yes", "OK")
            Assert.Equal("Database cleared.", session.Messages(1))
            Assert.Empty(session.Rows())
            ' The restart shows the rows were removed from the database as well as from the data
            ' set.
            session.Start()
            Assert.Empty(session.Rows())
        End Using
    End Sub

    <Fact>
    Public Sub ExportToXml_WritesTheDataSetAsHeld()
        Using session As Session = Imported()
            Dim xml As String = Path.Combine(session.Folder, "journal.xml")
            ' The note is set but not saved, yet the exported file carries it, so the XML is
            ' written from the data set in memory.
            session.Rows()(0)("Notes") = "not saved yet"
            session.Click(session.Form.btnSaveToXML, xml, "OK")

            Dim exported As New DataSet
            exported.ReadXml(xml)
            Assert.Equal(3, exported.Tables("TabDelimJournal").Rows.Count)
            Assert.Single(exported.Tables("TabDelimJournal").Select("Notes = 'not saved yet'"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadFromXml_ReplacesTheDatabaseWithTheFile()
        Dim xml As String
        Using session As Session = Imported()
            xml = Path.Combine(session.Folder, "journal.xml")
            session.Rows()(2)("Notes") = "from the file"
            ' The first session exports a file whose Day 3 row carries a note. The second session,
            ' in a new folder, imports a different one-entry journal.
            session.Click(session.Form.btnSaveToXML, xml, "OK")
        End Using

        Using session As New Session(Session.Journal("1 Hearthfire (Day 40)", "Another game."))
            session.Click(session.Form.btnImport, "OK")
            Dim broken As String = Path.Combine(session.Folder, "broken.xml")
            ' Cut-off XML must leave the database as it was, so after the restart this session's
            ' one entry remains.
            File.WriteAllText(broken, "<dsDataSet><TabDelimJournal><Entry>Cut off")
            session.Click(session.Form.btnLoadXML, "Yes", broken, "OK")
            session.Start()
            Assert.Equal("Another game.", Assert.Single(session.Rows())("Entry"))
            ' This XML is well formed and in the data set's namespace, but its row has no date. It
            ' must not report a load, and the two messages are the question and one result, since
            ' file dialogs add none.
            File.WriteAllText(broken, "<dsDataSet xmlns=""http://www.tempuri.org/dsDataSet.xsd""><TabDelimJournal><Entry>No date</Entry></TabDelimJournal></dsDataSet>")
            session.Click(session.Form.btnLoadXML, "Yes", broken, "OK")
            Assert.DoesNotContain(broken & " loaded.", session.Messages)
            Assert.Equal(2, session.Messages.Count)

            ' Loading the good file replaces the single entry with the three exported ones. Sorted
            ' by day and entry, the Day 1 rows come first in text order, and the note sits on the
            ' Day 3 row at index 2.
            session.Click(session.Form.btnLoadXML, "Yes", xml, "OK")
            session.Start()
            Assert.Equal({"Fargoth asked me to find his ring.", "I have been released from prison.", "Caius told me to join the Fighters Guild."}, session.Rows().Select(Function(row) row("Entry")))
            Assert.Equal("from the file", session.Rows()(2)("Notes"))
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsDelimitedText_WritesTheFilteredEntriesByDay()
        Using session As Session = Imported()
            MarkDone(session, 2, "done")
            ' Index 1 is the done filter, so only the Day 3 entry that MarkDone marked is written.
            session.Form.cmbFilter.SelectedIndex = 1

            Dim report As String = Path.Combine(session.Folder, "report.txt")
            session.Click(session.Form.btnSaveAsText, report, "OK")
            ' Each line is day, date, entry, DONE, location and notes, separated by tabs. The
            ' empty location leaves two tabs in a row.
            Assert.Equal({"3" & vbTab & "18 Last Seed (Day 3)" & vbTab & "Caius told me to join the Fighters Guild." & vbTab & "DONE" & vbTab & vbTab & "done"}, File.ReadAllLines(report))
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsFormattedText_WritesEachEntryReadably()
        Using session As Session = Imported()
            ' Index 0 in day-then-entry order is the Day 1 entry that sorts first by text, which
            ' is the second block expected in the file.
            MarkDone(session, 0, "See Caius")

            Dim report As String = Path.Combine(session.Folder, "report.txt")
            session.Click(session.Form.btnSaveAsFormattedText, report, "OK")
            ' Each block is the date, a tab, DONE or nothing, two more tabs and LF, then the entry
            ' and LF. A Note line follows only when notes are set, then a blank line. Lines end in
            ' LF alone.
            Assert.StartsWith("16 Last Seed (Day 1)" & vbTab & vbTab & vbTab & vbLf & "I have been released from prison." & vbLf & vbLf &
                              "16 Last Seed (Day 1)" & vbTab & "DONE" & vbTab & vbTab & vbLf & "Fargoth asked me to find his ring." & vbLf & "Note: See Caius" & vbLf & vbLf, File.ReadAllText(report))
        End Using
    End Sub

    ''' <summary>
    ''' Marks the row done with a note, as the grid does, and saves it.
    ''' </summary>
    Private Sub MarkDone(session As Session, index As Integer, note As String)
        ' Rows() sorts again on each call, but DoneFlag and Notes are not sort keys, so both lines
        ' reach the same row.
        session.Rows()(index)("DoneFlag") = True
        session.Rows()(index)("Notes") = note
        ' Saving here puts the marks in the database before any later restart or import.
        session.Click(session.Form.btnSave, "OK")
    End Sub

    ''' <summary>
    ''' A started session whose three entries are imported.
    ''' </summary>
    Private Function Imported() As Session
        ' The session is returned undisposed, and each caller owns it through Using.
        Dim session As New Session(Session.Journal(Session.Three))
        session.Click(session.Form.btnImport, "OK")
        Return session
    End Function
End Class
