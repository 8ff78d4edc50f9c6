<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents DsDataSet1 As JournalHelper3.dsDataSet
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
    Friend WithEvents Label5 As System.Windows.Forms.Label

    Friend WithEvents OleDbDataAdapter3 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDataAdapter1_copy As System.Data.OleDb.OleDbDataAdapter

    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OleDbCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents btnSaveAsFormattedText As System.Windows.Forms.Button
    Friend WithEvents OleDbCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents btnSaveAsText As System.Windows.Forms.Button
    Friend WithEvents btnDiscardChanges As System.Windows.Forms.Button
    Friend WithEvents dvNotDone As System.Data.DataView
    Friend WithEvents dvDone As System.Data.DataView
    Friend WithEvents dvAll As System.Data.DataView
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DbComUpdateDay As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnSetFileLoc As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnLoadXML As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveToXML As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnPrintAll As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DsDataSet2 As JournalHelper3.dsDataSet
    Friend WithEvents labPath As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.dvAll = New System.Data.DataView
        Me.DsDataSet2 = New JournalHelper3.dsDataSet
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnImport = New System.Windows.Forms.Button
        Me.labPath = New System.Windows.Forms.Label
        Me.btnSetFileLoc = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPrintAll = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSaveToXML = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.btnLoadXML = New System.Windows.Forms.Button
        Me.cmbFilter = New System.Windows.Forms.ComboBox
        Me.DbComUpdateDay = New System.Data.OleDb.OleDbCommand
        Me.dvDone = New System.Data.DataView
        Me.dvNotDone = New System.Data.DataView
        Me.btnDiscardChanges = New System.Windows.Forms.Button
        Me.btnSaveAsText = New System.Windows.Forms.Button
        Me.btnSaveAsFormattedText = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection2 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDataAdapter3 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDataAdapter1_copy = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand6 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand8 = New System.Data.OleDb.OleDbCommand
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvDone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvNotDone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AlternatingBackColor = System.Drawing.Color.FromArgb(CType(189, Byte), CType(234, Byte), CType(253, Byte))
        Me.DataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackColor = System.Drawing.Color.White
        Me.DataGrid1.CaptionVisible = False
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.DataSource = Me.dvAll
        Me.DataGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 116)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsVisible = False
        Me.DataGrid1.PreferredColumnWidth = 50
        Me.DataGrid1.PreferredRowHeight = 45
        Me.DataGrid1.RowHeaderWidth = 30
        Me.DataGrid1.Size = New System.Drawing.Size(780, 444)
        Me.DataGrid1.TabIndex = 0
        '
        'dvAll
        '
        Me.dvAll.Sort = "DayOfEntry ASC"
        Me.dvAll.Table = Me.DsDataSet2.TabDelimJournal
        '
        'DsDataSet2
        '
        Me.DsDataSet2.DataSetName = "dsDataSet"
        Me.DsDataSet2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsDataSet2.Namespace = "http://www.tempuri.org/dsDataSet.xsd"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Location = New System.Drawing.Point(336, 88)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 24)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save Changes"
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.Location = New System.Drawing.Point(680, 16)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(104, 24)
        Me.btnImport.TabIndex = 3
        Me.btnImport.Text = "Get New Entries"
        '
        'labPath
        '
        Me.labPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPath.Location = New System.Drawing.Point(104, 68)
        Me.labPath.Name = "labPath"
        Me.labPath.Size = New System.Drawing.Size(484, 16)
        Me.labPath.TabIndex = 4
        Me.labPath.Text = "C:\Games\Morrowind\Journal.htm"
        '
        'btnSetFileLoc
        '
        Me.btnSetFileLoc.BackColor = System.Drawing.SystemColors.Control
        Me.btnSetFileLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetFileLoc.Location = New System.Drawing.Point(8, 67)
        Me.btnSetFileLoc.Name = "btnSetFileLoc"
        Me.btnSetFileLoc.Size = New System.Drawing.Size(96, 20)
        Me.btnSetFileLoc.TabIndex = 6
        Me.btnSetFileLoc.Text = "Set Journal Path"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Magic Cards", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(436, 40)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Morrowind Journal Helper"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(104, 48)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 16)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "PRINT NOT DONE"
        Me.btnPrint.Visible = False
        '
        'btnPrintAll
        '
        Me.btnPrintAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintAll.Location = New System.Drawing.Point(0, 48)
        Me.btnPrintAll.Name = "btnPrintAll"
        Me.btnPrintAll.Size = New System.Drawing.Size(104, 16)
        Me.btnPrintAll.TabIndex = 9
        Me.btnPrintAll.Text = "PRINT ALL"
        Me.btnPrintAll.Visible = False
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(680, 40)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(104, 24)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear Database"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Magic Cards", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "v 1.02"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveToXML
        '
        Me.btnSaveToXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveToXML.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveToXML.Location = New System.Drawing.Point(680, 88)
        Me.btnSaveToXML.Name = "btnSaveToXML"
        Me.btnSaveToXML.Size = New System.Drawing.Size(104, 24)
        Me.btnSaveToXML.TabIndex = 12
        Me.btnSaveToXML.Text = "Export to XML"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "xml"
        Me.SaveFileDialog1.FileName = "charactername"
        Me.SaveFileDialog1.Filter = "XML Files (*.xml)|*.xml"
        '
        'btnLoadXML
        '
        Me.btnLoadXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadXML.Location = New System.Drawing.Point(680, 64)
        Me.btnLoadXML.Name = "btnLoadXML"
        Me.btnLoadXML.Size = New System.Drawing.Size(104, 24)
        Me.btnLoadXML.TabIndex = 13
        Me.btnLoadXML.Text = "Load from XML"
        '
        'cmbFilter
        '
        Me.cmbFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFilter.Items.AddRange(New Object() {"Show All", "Done Only", "Not Done Only"})
        Me.cmbFilter.Location = New System.Drawing.Point(536, 91)
        Me.cmbFilter.Name = "cmbFilter"
        Me.cmbFilter.Size = New System.Drawing.Size(136, 21)
        Me.cmbFilter.TabIndex = 14
        Me.cmbFilter.Text = "Show All"
        '
        'DbComUpdateDay
        '
        Me.DbComUpdateDay.CommandText = "UPDATE TabDelimJournal SET DayOfEntry = CInt(Mid(EntryDate, InStr(EntryDate, '(D" & _
            "ay') + 4, Len(EntryDate) - (InStr(EntryDate, '(Day') + 4)))"
        '
        'dvDone
        '
        Me.dvDone.RowFilter = "DoneFlag=true"
        Me.dvDone.Sort = "DayOfEntry ASC"
        Me.dvDone.Table = Me.DsDataSet2.TabDelimJournal
        '
        'dvNotDone
        '
        Me.dvNotDone.RowFilter = "DoneFlag=false"
        Me.dvNotDone.Sort = "DayOfEntry ASC"
        Me.dvNotDone.Table = Me.DsDataSet2.TabDelimJournal
        '
        'btnDiscardChanges
        '
        Me.btnDiscardChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDiscardChanges.BackColor = System.Drawing.SystemColors.Control
        Me.btnDiscardChanges.Location = New System.Drawing.Point(212, 88)
        Me.btnDiscardChanges.Name = "btnDiscardChanges"
        Me.btnDiscardChanges.Size = New System.Drawing.Size(120, 24)
        Me.btnDiscardChanges.TabIndex = 15
        Me.btnDiscardChanges.Text = "Discard Changes"
        '
        'btnSaveAsText
        '
        Me.btnSaveAsText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAsText.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveAsText.Location = New System.Drawing.Point(536, 16)
        Me.btnSaveAsText.Name = "btnSaveAsText"
        Me.btnSaveAsText.Size = New System.Drawing.Size(136, 24)
        Me.btnSaveAsText.TabIndex = 17
        Me.btnSaveAsText.Text = "Save as Delimited Text"
        '
        'btnSaveAsFormattedText
        '
        Me.btnSaveAsFormattedText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAsFormattedText.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveAsFormattedText.Location = New System.Drawing.Point(536, 40)
        Me.btnSaveAsFormattedText.Name = "btnSaveAsFormattedText"
        Me.btnSaveAsFormattedText.Size = New System.Drawing.Size(136, 24)
        Me.btnSaveAsFormattedText.TabIndex = 18
        Me.btnSaveAsFormattedText.Text = "Save as Formatted Text"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(536, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 12)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "REPORTS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(680, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 12)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "DATA"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(536, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 12)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "VIEW && REPORT FILTER"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT DayOfEntry, DoneFlag, Entry, EntryDate, Location, Notes FROM TabDelimJour" & _
            "nal"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection2
        '
        'OleDbConnection2
        '
        Me.OleDbConnection2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=C:\Docum" & _
            "ents and Settings\default\My Documents\Visual Studio Projects\JournalHelper1_02\J" & _
            "ournalHelper3\bin\MorrowindJournal.mdb;Mode=ReadWrite;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Pa" & _
            "th="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet OLEDB:Databas" & _
            "e Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Trans" & _
            "actions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=" & _
            "False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=" & _
            "False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO TabDelimJournal(DayOfEntry, DoneFlag, Entry, EntryDate, Location, No" & _
            "tes) VALUES (?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.OleDbConnection2
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, "DoneFlag"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Entry", System.Data.OleDb.OleDbType.VarWChar, 0, "Entry"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, "EntryDate"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Location", System.Data.OleDb.OleDbType.VarWChar, 30, "Location"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 255, "Notes"))
        '
        'OleDbUpdateCommand2
        '
        Me.OleDbUpdateCommand2.CommandText = "UPDATE TabDelimJournal SET DayOfEntry = ?, DoneFlag = ?, Entry = ?, EntryDate = " & _
            "?, Location = ?, Notes = ? WHERE (Entry = ?) AND (EntryDate = ?) AND (DayOfEntry " & _
            "= ? OR ? IS NULL AND DayOfEntry IS NULL) AND (DoneFlag = ?) AND (Location = ? OR" & _
            " ? IS NULL AND Location IS NULL) AND (Notes = ? OR ? IS NULL AND Notes IS NULL)"
        Me.OleDbUpdateCommand2.Connection = Me.OleDbConnection2
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, "DoneFlag"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Entry", System.Data.OleDb.OleDbType.VarWChar, 0, "Entry"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, "EntryDate"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Location", System.Data.OleDb.OleDbType.VarWChar, 30, "Location"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 255, "Notes"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDeleteCommand2
        '
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM TabDelimJournal WHERE (Entry = ?) AND (EntryDate = ?) AND (DayOfEntr" & _
            "y = ? OR ? IS NULL AND DayOfEntry IS NULL) AND (DoneFlag = ?) AND (Location = ? " & _
            "OR ? IS NULL AND Location IS NULL) AND (Notes = ? OR ? IS NULL AND Notes IS NULL" & _
            ")"
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConnection2
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDataAdapter3
        '
        Me.OleDbDataAdapter3.DeleteCommand = Me.OleDbDeleteCommand2
        Me.OleDbDataAdapter3.InsertCommand = Me.OleDbInsertCommand2
        Me.OleDbDataAdapter3.SelectCommand = Me.OleDbSelectCommand2
        Me.OleDbDataAdapter3.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TabDelimJournal", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntryDate", "EntryDate"), New System.Data.Common.DataColumnMapping("Entry", "Entry"), New System.Data.Common.DataColumnMapping("DoneFlag", "DoneFlag"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DayOfEntry", "DayOfEntry"), New System.Data.Common.DataColumnMapping("Location", "Location")})})
        Me.OleDbDataAdapter3.UpdateCommand = Me.OleDbUpdateCommand2
        '
        'OleDbDataAdapter1_copy
        '
        Me.OleDbDataAdapter1_copy.ContinueUpdateOnError = True
        Me.OleDbDataAdapter1_copy.DeleteCommand = Me.OleDbCommand1
        Me.OleDbDataAdapter1_copy.InsertCommand = Me.OleDbCommand2
        Me.OleDbDataAdapter1_copy.SelectCommand = Me.OleDbCommand3
        Me.OleDbDataAdapter1_copy.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TabDelimJournal", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DayOfEntry", "DayOfEntry"), New System.Data.Common.DataColumnMapping("DoneFlag", "DoneFlag"), New System.Data.Common.DataColumnMapping("Entry", "Entry"), New System.Data.Common.DataColumnMapping("EntryDate", "EntryDate"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("Location", "Location")})})
        Me.OleDbDataAdapter1_copy.UpdateCommand = Me.OleDbCommand4
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "DELETE FROM TabDelimJournal WHERE (Entry = ?) AND (EntryDate = ?)"
        Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Entry", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = "INSERT INTO TabDelimJournal (DayOfEntry, DoneFlag, Entry, EntryDate, Notes, Loca" & _
            "tion) VALUES (?, ?, ?, ?, ?, ?)"
        Me.OleDbCommand2.Connection = Me.OleDbConnection2
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, "DoneFlag"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Entry", System.Data.OleDb.OleDbType.VarWChar, 0, "Entry"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, "EntryDate"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 255, "Notes"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Location", System.Data.OleDb.OleDbType.VarWChar, 30, "Location"))
        '
        'OleDbCommand3
        '
        Me.OleDbCommand3.CommandText = "SELECT DayOfEntry, DoneFlag, Entry, EntryDate, Notes, Location FROM TabDelimJour" & _
            "nal"
        Me.OleDbCommand3.Connection = Me.OleDbConnection2
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = "UPDATE TabDelimJournal SET DayOfEntry = ?, DoneFlag = ?, Entry = ?, EntryDate = " & _
            "?, Notes = ?, Location = ? WHERE (Entry = ?) AND (EntryDate = ?) AND (DayOfEntry" & _
            " = ?) AND (DoneFlag = ?) AND (Notes = ?) AND (Location = ?)"
        Me.OleDbCommand4.Connection = Me.OleDbConnection2
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, "DoneFlag"))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Entry", System.Data.OleDb.OleDbType.VarWChar, 0, "Entry"))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, "EntryDate"))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 255, "Notes"))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Location", System.Data.OleDb.OleDbType.VarWChar, 30, "Location"))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.ContinueUpdateOnError = True
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbCommand5
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbCommand6
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbCommand7
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TabDelimJournal", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntryDate", "EntryDate"), New System.Data.Common.DataColumnMapping("Entry", "Entry"), New System.Data.Common.DataColumnMapping("DoneFlag", "DoneFlag"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DayOfEntry", "DayOfEntry"), New System.Data.Common.DataColumnMapping("Location", "Location")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbCommand8
        '
        'OleDbCommand5
        '
        Me.OleDbCommand5.CommandText = "DELETE FROM TabDelimJournal WHERE (Entry = ?) AND (EntryDate = ?) AND (DayOfEntr" & _
            "y = ? OR ? IS NULL AND DayOfEntry IS NULL) AND (DoneFlag = ?) AND (Location = ? " & _
            "OR ? IS NULL AND Location IS NULL) AND (Notes = ? OR ? IS NULL AND Notes IS NULL" & _
            ")"
        Me.OleDbCommand5.Connection = Me.OleDbConnection2
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbCommand6
        '
        Me.OleDbCommand6.CommandText = "INSERT INTO TabDelimJournal(DayOfEntry, DoneFlag, Entry, EntryDate, Location, No" & _
            "tes) VALUES (?, ?, ?, ?, ?, ?)"
        Me.OleDbCommand6.Connection = Me.OleDbConnection2
        Me.OleDbCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, "DoneFlag"))
        Me.OleDbCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Entry", System.Data.OleDb.OleDbType.VarWChar, 0, "Entry"))
        Me.OleDbCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, "EntryDate"))
        Me.OleDbCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Location", System.Data.OleDb.OleDbType.VarWChar, 30, "Location"))
        Me.OleDbCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 255, "Notes"))
        '
        'OleDbCommand7
        '
        Me.OleDbCommand7.CommandText = "SELECT DayOfEntry, DoneFlag, Entry, EntryDate, Location, Notes FROM TabDelimJour" & _
            "nal"
        Me.OleDbCommand7.Connection = Me.OleDbConnection2
        '
        'OleDbCommand8
        '
        Me.OleDbCommand8.CommandText = "UPDATE TabDelimJournal SET DayOfEntry = ?, DoneFlag = ?, Entry = ?, EntryDate = " & _
            "?, Location = ?, Notes = ? WHERE (Entry = ?) AND (EntryDate = ?) AND (DayOfEntry" & _
            " = ?) AND (DoneFlag = ?) AND (Location = ?) AND (Notes = ?) OR (Entry = ?) AND (" & _
            "EntryDate = ?) AND (DayOfEntry IS NULL) AND (DoneFlag = ?) AND (Location = ?) AN" & _
            "D (Notes = ?) OR (Entry = ?) AND (EntryDate = ?) AND (DayOfEntry = ?) AND (DoneF" & _
            "lag = ?) AND (Location IS NULL) AND (Notes = ?) OR (Entry = ?) AND (EntryDate = " & _
            "?) AND (DayOfEntry IS NULL) AND (DoneFlag = ?) AND (Location IS NULL) AND (Notes " & _
            "= ?) OR (Entry = ?) AND (EntryDate = ?) AND (DayOfEntry = ?) AND (DoneFlag = ?) " & _
            "AND (Location = ?) AND (Notes IS NULL) OR (Entry = ?) AND (EntryDate = ?) AND (Da" & _
            "yOfEntry IS NULL) AND (DoneFlag = ?) AND (Location = ?) AND (Notes IS NULL) OR (E" & _
            "ntry = ?) AND (EntryDate = ?) AND (DayOfEntry = ?) AND (DoneFlag = ?) AND (Locati" & _
            "on IS NULL) AND (Notes IS NULL) OR (Entry = ?) AND (EntryDate = ?) AND (DayOfEntr" & _
            "y IS NULL) AND (DoneFlag = ?) AND (Location IS NULL) AND (Notes IS NULL)"
        Me.OleDbCommand8.Connection = Me.OleDbConnection2
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, "DoneFlag"))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Entry", System.Data.OleDb.OleDbType.VarWChar, 0, "Entry"))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, "EntryDate"))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Location", System.Data.OleDb.OleDbType.VarWChar, 30, "Location"))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 255, "Notes"))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag1", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry2", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag2", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes2", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry3", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag3", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes3", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry4", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate4", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry2", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag4", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location2", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry5", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate5", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag5", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Location3", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry6", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate6", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DayOfEntry3", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "DayOfEntry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag6", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Entry7", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Entry", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EntryDate7", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DoneFlag7", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DoneFlag", System.Data.DataRowVersion.Original, Nothing))
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 565)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.Label4, Me.Label2, Me.btnSaveAsFormattedText, Me.btnSaveAsText, Me.btnDiscardChanges, Me.cmbFilter, Me.btnLoadXML, Me.btnSaveToXML, Me.Label3, Me.btnClear, Me.btnPrintAll, Me.btnPrint, Me.Label1, Me.btnSetFileLoc, Me.labPath, Me.btnImport, Me.btnSave, Me.DataGrid1})
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Morrowind Journal Helper"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvDone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvNotDone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
