''' <summary>
''' The journal parsing, and the prompts for the journal that refuse a file of another name.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub Parse_WritesADateAndTextLineForEachDatedPieceWithText()
        ' The text before the first date is dropped, and &#39; and &amp; are decoded. The tab
        ' inside the text and the BR before " lost" each leave a single space, so the tab stays
        ' the only separator. "(Day x)" has no number and is not taken as a date. The Day 2 piece
        ' has no text and gives no line.
        Dim journal As String = "<HTML><BODY>Text before the first date<BR>" &
            "<FONT>16 Last Seed (Day 1)</FONT><BR>Fargoth&#39;s ring &amp; a" & vbTab & "tab<BR> lost since (Day x)<P>" &
            "<FONT>17 Last Seed (Day 2)</FONT><BR><P>" &
            "<FONT>18 Last Seed (Day 12)</FONT><BR>The last entry.</BODY></HTML>"
        Using session As New Session(journal)
            Assert.Equal({"16 Last Seed (Day 1)" & vbTab & "Fargoth's ring & a tab lost since (Day x)",
                          "18 Last Seed (Day 12)" & vbTab & "The last entry."},
                         File.ReadAllLines(Path.Combine(session.Folder, "import.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Start_WithAnEmptyPathTxtAsksUntilAJournalIsChosen()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim wrong As String = Path.Combine(folder, "Journal.html")
        Dim journal As String = Path.Combine(folder, "Journal.htm")
        Directory.CreateDirectory(folder)
        File.WriteAllText(wrong, "")

        ' The answers run in order: OK to the prompt about the empty path.txt, the wrongly named
        ' Journal.html, OK to its refusal, OK to the next prompt, then the right Journal.htm. That
        ' makes three messages, with the refusal second.
        Using session As New Session(Session.Journal(Session.Three), False, folder, {"OK", wrong, "OK", "OK", journal})
            Assert.Equal("The selected file is incompatible.", session.Messages(1))
            Assert.Equal(3, session.Messages.Count)
            Assert.Equal(journal, session.Form.labPath.Text)
            Assert.Equal(journal, session.Read("path.txt"))
            ' The journal chosen at start is parsed at once, giving the three lines of import.txt.
            Assert.Equal(3, File.ReadAllLines(Path.Combine(folder, "import.txt")).Length)
        End Using
    End Sub

    <Fact>
    Public Sub SetJournalPath_RefusesAFileNotEndingInJournalHtm()
        Using session As New Session(Session.Journal(Session.Three))
            Dim wrong As String = Path.Combine(session.Folder, "MyJournal.txt")
            File.WriteAllText(wrong, "")

            ' The refused name leaves the label empty and path.txt still naming the first journal.
            session.Click(session.Form.btnSetFileLoc, wrong, "OK")
            Assert.Equal({"The selected file is not a compatible journal."}, session.Messages)
            Assert.Equal("", session.Form.labPath.Text)
            Assert.Equal(session.JournalFile, session.Read("path.txt"))
        End Using
    End Sub
End Class
