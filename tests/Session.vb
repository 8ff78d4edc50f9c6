Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs Form1 as its user does: started from a folder of its own, which holds path.txt and the
''' database, with a Journal.htm in the game's shape. The message boxes and file dialogs it opens are
''' answered from a timer, in order: a button's caption for a message box, a path or "Cancel" for a
''' file dialog.
''' </summary>
Friend Class Session
    Implements IDisposable

    Public ReadOnly Folder As String
    Public ReadOnly JournalFile As String
    Public ReadOnly Messages As New List(Of String)
    Public Form As Form1
    Private ReadOnly Answers As New Queue(Of String)
    Private WithEvents Timer As New Timer With {.Interval = 50}

    ''' <summary>
    ''' Writes the journal and a path.txt naming it, or an empty one for pathTxt False, and starts.
    ''' </summary>
    Public Sub New(journal As String, Optional pathTxt As Boolean = True, Optional folder As String = Nothing, Optional answers() As String = Nothing)
        Me.Folder = If(folder, Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        JournalFile = Path.Combine(Me.Folder, "Journal.htm")
        Directory.CreateDirectory(Me.Folder)
        File.WriteAllText(JournalFile, journal)
        File.WriteAllText(Path.Combine(Me.Folder, "path.txt"), If(pathTxt, JournalFile, ""))
        Start(answers)
    End Sub

    ''' <summary>
    ''' Closes the window and starts the program again from the same folder.
    ''' </summary>
    Public Sub Start(Optional answers() As String = Nothing)
        If Form IsNot Nothing Then Form.Dispose()
        Environment.CurrentDirectory = Folder
        Form = New Form1
        Timer.Start()
        Expect(answers)
        Form.Show()
        Done()
    End Sub

    ''' <summary>
    ''' Clicks the button and answers the dialogs it opens.
    ''' </summary>
    Public Sub Click(button As Button, ParamArray answers() As String)
        Expect(answers)
        button.PerformClick()
        Done()
    End Sub

    Private Sub Expect(answers() As String)
        Messages.Clear()
        For Each answer As String In If(answers, {})
            Me.Answers.Enqueue(answer)
        Next
    End Sub

    Private Sub Done()
        Application.DoEvents()
        Assert.Empty(Answers)
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles Timer.Tick
        For Each open As Form In Application.OpenForms
            If open Is Form OrElse Not open.Visible Then Continue For
            Dim reply As String = If(Answers.Count > 0, Answers.Dequeue(), "Cancel")

            If open.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Field(open, "msgbox_text")))
                For Each control As Control In open.Controls
                    If control.Text = reply Or reply = "Cancel" Then CType(control, Button).PerformClick() : Exit For
                Next
            Else
                Dim dialog As Object = Field(open, "owner")
                If reply <> "Cancel" Then CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = reply
                CType(Field(dialog, If(reply = "Cancel", "cancelButton", "openSaveButton")), Button).PerformClick()
            End If
            Return
        Next
    End Sub

    Private Shared Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        Do Until type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic) IsNot Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    ''' <summary>
    ''' The rows as the grid's data set holds them, ordered by day and entry.
    ''' </summary>
    Public Function Rows() As DataRow()
        Return Form.DsDataSet2.TabDelimJournal.Select("", "DayOfEntry, Entry")
    End Function

    Public Function Read(name As String) As String
        Return File.ReadAllText(Path.Combine(Folder, name))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
        Form.Dispose()
    End Sub

    ''' <summary>
    ''' A Journal.htm in the game's shape; entries alternate date and text.
    ''' </summary>
    Public Shared Function Journal(ParamArray entries() As String) As String
        Dim html As String = "<HTML><HEAD><TITLE>Journal</TITLE></HEAD><BODY>" & vbCrLf
        For i As Integer = 0 To entries.Length - 1 Step 2
            html &= "<FONT COLOR=""9F0000"" SIZE=""3"" FACE=""Magic Cards"">" & entries(i) & "</FONT><BR>" & vbCrLf & entries(i + 1) & "<P>" & vbCrLf
        Next
        Return html & "</BODY></HTML>"
    End Function

    Public Shared ReadOnly Three As String() = {
        "16 Last Seed (Day 1)", "I have been released from prison.",
        "16 Last Seed (Day 1)", "Fargoth asked me to find his ring.",
        "18 Last Seed (Day 3)", "Caius told me to join the Fighters Guild."}
End Class
