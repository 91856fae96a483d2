' Loads a database of steel grades from XML into a typed dataset shown in three linked grids:
' grades, yield strength by thickness range (fy), and ultimate strength by thickness range (fu).
' The user can browse, edit, save, open or import it from CSV, and the Add button copies the
' selected grade's ranges into the CSteelTable objects given to the constructor. The path of the
' current database is kept in My.Settings.CurrentXMLdb. ReadXML, SaveAs and ImportaCSV set it, and
' Save and the save prompt write to it. Unchecking ChkIsEditable raises a save prompt, so handlers
' that replace the data uncheck it before clearing anything.
Imports System.IO

Public Class FormDBSteel
    ''' <summary>
    ''' The constructors overwrite only the tables they are given. In the other mode these fields
    ''' keep the empty tables created here, and CmdAdd_Click never reads them.
    ''' </summary>
    Private StTbl_TF As New CSteelTable
    Private StTbl_Web As New CSteelTable
    Private StTbl_BF As New CSteelTable
    Private StTbl_Plates As New CSteelTable
    ''' <summary>
    ''' Chooses the target in CmdAdd_Click. True fills StTbl_Plates alone. False fills each section
    ''' component whose check box is ticked.
    ''' </summary>
    Private IsBoltedConnection As Boolean
    ''' <summary>
    ''' Section mode: the three component tables are stored, and the group box with the component
    ''' check boxes is shown so the user can pick which of them receive the grade.
    ''' </summary>
    Public Sub New(inp_StTblTF As CSteelTable, inp_StTblWeb As CSteelTable, inp_StTblBF As CSteelTable)

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        StTbl_TF = inp_StTblTF
        StTbl_Web = inp_StTblWeb
        StTbl_BF = inp_StTblBF
        IsBoltedConnection = False
        GrbSectComp.Visible = True
    End Sub

    ''' <summary>
    ''' Plate mode: a single target table, so the component check boxes are hidden.
    ''' </summary>
    Public Sub New(inp_StTbl As CSteelTable)

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        StTbl_Plates = inp_StTbl
        IsBoltedConnection = True
        GrbSectComp.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the last used database if its file still exists. Otherwise it falls back to the
    ''' default file under the application folder. If neither exists, it shows a message and the
    ''' grids stay empty.
    ''' </summary>
    Private Sub FormDBSteel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ImportToolStripMenuItem1.Visible = My.Settings.IsDBSteelMenuImportVisible
        ToolStripSeparator3.Visible = My.Settings.IsDBSteelMenuImportVisible

        If File.Exists(My.Settings.CurrentXMLdb) Then
            ReadXML(My.Settings.CurrentXMLdb)
            SettingEdit(ChkIsEditable.Checked)
        Else
            Dim PathXML As String = FormPrincipale.RefAppPath & My.Resources.DbSteelDefaultXml
            If File.Exists(PathXML) Then
                ReadXML(PathXML)
            Else
                MsgBox("File " & PathXML & My.Resources.FormDBSteel_msg1, MsgBoxStyle.Critical, Application.ProductName)
            End If
        End If
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires only when the value actually changes. A handler setting Checked to
    ''' False therefore prompts only if editing was on.
    ''' </summary>
    Private Sub ChkIsEditable_CheckedChanged(sender As Object, e As EventArgs) Handles ChkIsEditable.CheckedChanged
        SettingEdit(ChkIsEditable.Checked)

        'If DBsteel is not editable
        If ChkIsEditable.Checked = False Then
            ' The prompt writes the whole dataset to CurrentXMLdb. Callers must uncheck before
            ' clearing the data or loading another file, or the wrong contents or path would be
            ' saved.
            Dim result As MsgBoxResult = MsgBox("Il database potrebbe essere stato modificato. Salvare?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, Application.ProductName)
            If result = MsgBoxResult.Yes Then
                DataSetSteel.WriteXml(My.Settings.CurrentXMLdb)
                MsgBox("Il DB corrente è stato salvato in" & vbLf & My.Settings.CurrentXMLdb, MsgBoxStyle.Information, Application.ProductName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the three grids between editable and read-only. Add is enabled only when editing is
    ''' off, so a grade is applied only from the read-only view.
    ''' </summary>
    Private Sub SettingEdit(IsEdtble As Boolean)
        If IsEdtble = True Then
            Me.DGVSteelGrade.AllowUserToAddRows = True
            Me.DGVSteelfy.AllowUserToAddRows = True
            Me.DGVSteelfu.AllowUserToAddRows = True
            Me.DGVSteelGrade.AllowUserToDeleteRows = True
            Me.DGVSteelfy.AllowUserToDeleteRows = True
            Me.DGVSteelfu.AllowUserToDeleteRows = True
            ' With row-header selection, clicking a cell does not select the row, so SelectedRows
            ' may be empty while editing.
            Me.DGVSteelGrade.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

            Me.DGVSteelGrade.ReadOnly = False
            Me.DGVSteelfy.ReadOnly = False
            Me.DGVSteelfu.ReadOnly = False

            Me.CmdAdd.Enabled = False
        Else
            Me.DGVSteelGrade.AllowUserToAddRows = False
            Me.DGVSteelfy.AllowUserToAddRows = False
            Me.DGVSteelfu.AllowUserToAddRows = False
            Me.DGVSteelGrade.AllowUserToDeleteRows = False
            Me.DGVSteelfy.AllowUserToDeleteRows = False
            Me.DGVSteelfu.AllowUserToDeleteRows = False
            ' Full-row selection makes any clicked cell select its grade row. ApplyProperties
            ' reads that row through SelectedRows.
            Me.DGVSteelGrade.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.DGVSteelGrade.ReadOnly = True
            Me.DGVSteelfy.ReadOnly = True
            Me.DGVSteelfu.ReadOnly = True

            Me.CmdAdd.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Components whose box is unchecked keep their previous values. If none is checked, the form
    ''' just closes.
    ''' </summary>
    Private Sub CmdAdd_Click(sender As Object, e As EventArgs) Handles CmdAdd.Click
        If IsBoltedConnection Then
            ApplyProperties(StTbl_Plates)
        Else
            If ChkIsTF.Checked Then ApplyProperties(StTbl_TF)
            If ChkIsWeb.Checked Then ApplyProperties(StTbl_Web)
            If ChkIsBF.Checked Then ApplyProperties(StTbl_BF)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties the six lists and refills them as parallel lists: index i of tmin_fy, tmax_fy and fy
    ''' comes from the same fy row, and likewise for fu. The fy and fu grids are bound through the
    ''' grade relation, so they hold only the selected grade's rows. Add is enabled only in
    ''' read-only mode, where AllowUserToAddRows is off, so no blank new-row line is copied.
    ''' </summary>
    Private Sub ApplyProperties(StTbl As CSteelTable)
        StTbl.tmin_fy.Clear()
        StTbl.tmax_fy.Clear()
        StTbl.fy.Clear()
        StTbl.tmin_fu.Clear()
        StTbl.tmax_fu.Clear()
        StTbl.fu.Clear()

        StTbl.SteelGrade = DGVSteelGrade.SelectedRows.Item(0).Cells("SteelGradeColumn").Value
        For Each drv As DataGridViewRow In DGVSteelfy.Rows
            StTbl.tmin_fy.Add(drv.Cells("TminfyColumn").Value)
            StTbl.tmax_fy.Add(drv.Cells("TmaxfyColumn").Value)
            StTbl.fy.Add(drv.Cells("FyColumn").Value)
        Next
        For Each drv As DataGridViewRow In DGVSteelfu.Rows
            StTbl.tmin_fu.Add(drv.Cells("TminfuColumn").Value)
            StTbl.tmax_fu.Add(drv.Cells("TmaxfuColumn").Value)
            StTbl.fu.Add(drv.Cells("FuColumn").Value)
        Next
    End Sub
    ''' <summary>
    ''' Starts the dialog in the folder of the current database, or in the DBSteel folder under the
    ''' application path when no database is set. Returns True only when the file was written and
    ''' reloaded. It returns False when the dialog is cancelled or an exception is caught.
    ''' </summary>
    Private Function SaveAs() As Boolean
        SaveFileDialog.Filter = My.Resources.FilterDialog_FilterXML

        Dim PathDBSteel As String
        If Len(My.Settings.CurrentXMLdb) > 0 Then
            PathDBSteel = Path.GetDirectoryName(My.Settings.CurrentXMLdb)
        Else
            PathDBSteel = FormPrincipale.RefAppPath & "\DBSteel"
        End If
        SaveFileDialog.InitialDirectory = PathDBSteel
        SaveFileDialog.FileName = ""
        If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                DataSetSteel.WriteXml(SaveFileDialog.FileName)
                ' The saved file becomes the current database before the box is unchecked, so a Yes to
                ' the save prompt writes the data still loaded to it. Reloading refreshes the
                ' read-only state and the label.
                My.Settings.CurrentXMLdb = SaveFileDialog.FileName
                ChkIsEditable.Checked = False
                DataSetSteel.Clear()
                ReadXML(SaveFileDialog.FileName)
                Return True
            Catch
                MsgBox("Il software non è riuscito a salvare il database. Il db potrebbe essere corrotto, o contenere dati non validi.", MsgBoxStyle.Critical, Application.ProductName)
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Clears the data, then SaveAs writes the empty dataset to the chosen file and loads it as the
    ''' current database. Only then is editing switched on, so the user fills an empty database. On
    ''' cancel the grids stay empty and CurrentXMLdb is unchanged.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click
        ' Unchecking first lets a Yes to the save prompt write the edits to the database they were
        ' made on, before the data is cleared.
        ChkIsEditable.Checked = False
        DataSetSteel.Clear()
        If SaveAs() Then
            ChkIsEditable.Enabled = True
            ChkIsEditable.Checked = True
            SaveAsToolStripMenuItem.Enabled = True
            SaveToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        ' Unchecking first lets a Yes to the save prompt write the edits to the database they were
        ' made on. The data is cleared before the dialog, so cancelling leaves an empty set.
        ChkIsEditable.Checked = False
        DataSetSteel.Clear()

        OpenFileDialog.Filter = My.Resources.FilterDialog_FilterXML
        Dim PathDBSteel As String
        If Len(My.Settings.CurrentXMLdb) > 0 Then
            PathDBSteel = Path.GetDirectoryName(My.Settings.CurrentXMLdb)
        Else
            PathDBSteel = FormPrincipale.RefAppPath & "\DBSteel"
        End If
        OpenFileDialog.InitialDirectory = PathDBSteel

        ' ReadXML records the new path only after ReadXml succeeds. A file that fails to load
        ' leaves CurrentXMLdb pointing at the previous database.
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ReadXML(OpenFileDialog.FileName)
            Catch
                MsgBox("Il software non è riuscito a caricare il database. Il file potrebbe essere corrotto, o non essere un dB per questo programma.", MsgBoxStyle.Critical, Application.ProductName)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes in place without a prompt. ReadXML disables this item when the loaded file is
    ''' read-only.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        DataSetSteel.WriteXml(My.Settings.CurrentXMLdb)
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveAs()
    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CurrentXMLdb is left unchanged here, and only the label is reset.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        ' As in Open: the save prompt comes while the data is still loaded.
        ChkIsEditable.Checked = False
        DataSetSteel.Clear()
        LblStandard.Text = ""
    End Sub

    ''' <summary>
    ''' The CSV import starts in the DBSteel folder under the application path, whatever database is
    ''' current.
    ''' </summary>
    Private Sub ImportToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ImportToolStripMenuItem1.Click
        OpenFileDialog.InitialDirectory = FormPrincipale.RefAppPath & "\DBSteel"
        OpenFileDialog.Filter = My.Resources.FileDialog_FilterCSV
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ImportaCSV(OpenFileDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the dataset with grades read from a semicolon-separated file, writes it as XML next
    ''' to the CSV, and makes that XML the current database. Any exception, such as a missing file,
    ''' a non-numeric count or too few fields, ends the import with a message. In that case no XML
    ''' is written, and rows added before the failure stay in the dataset.
    ''' </summary>
    Friend Sub ImportaCSV(FileName As String)
            DataSetSteel.Clear()

            Try
                Dim sr As New StreamReader(FileName)

                'skip comments
                Do While sr.Peek = AscW("*")
                    sr.ReadLine() 'Read comments
                Loop

                'Read db

                Dim ErrMsg As String = ""
                Dim FlagError As Boolean = False
                Dim ImportedSteelGrades As New List(Of String)
                ' Data starts at the first line that does not begin with "*".
                Do Until sr.EndOfStream
                    ' Line layout: grade; number of fy ranges; three fields per fy range; number
                    ' of fu ranges; three fields per fu range. For "S1;2;a;b;c;d;e;f;1;g;h;i",
                    ' index_fy is 2, so the fy triples are s(2..4) and s(5..7). index_fu is 2 +
                    ' 2*3 = 8, s(8) is 1, and the fu triple is s(9..11).
                    Dim s As Object = sr.ReadLine.Split(";")

                    ' A blank line splits into one empty field, so it is skipped here along with
                    ' any line whose grade field is empty.
                    If Len(s(0)) > 0 Then    'Read only consistent data 
                        ' The first line with a given grade is kept. Later lines with the same
                        ' grade are ignored and listed in the message shown after the import.
                        If ImportedSteelGrades.Contains(s(0)) = False Then    'not already imported steel grade

                            ' The grade row is added first so that every fy and fu row can be tied
                            ' to it through drg.
                            Dim drg As DataSetSteel.DataTableGradeRow = DataSetSteel.DataTableGrade.AddDataTableGradeRow(s(0))
                            Dim index_fy As Integer = s(1)
                            For j = 0 To index_fy - 1
                                DataSetSteel.DataTablefy.AddDataTablefyRow(s(2 + (j * 3)), s(3 + (j * 3)), s(4 + (j * 3)), drg)
                            Next
                            Dim index_fu As Integer = 2 + (index_fy * 3)
                            For j = 0 To CInt(s(index_fu)) - 1
                                DataSetSteel.DataTablefu.AddDataTablefuRow(s(index_fu + 1 + (j * 3)), s(index_fu + 2 + (j * 3)), s(index_fu + 3 + (j * 3)), drg)
                            Next

                            ImportedSteelGrades.Add(s(0))
                        Else    'steel grades are not unique
                            ErrMsg = ErrMsg & s(0) & ";"
                            FlagError = True
                        End If


                    End If

                Loop
                sr.Close()
                ' Mono leaves the fy and fu rows of the current grade stale after rows added one by one.
                DataTableGradeBindingSource.ResetBindings(False)

                ' Builds the XML path from the CSV's folder and base name, so "x.csv" becomes
                ' "x.xml" in the same folder. An existing file of that name is overwritten.
                Dim xmlname As String = Path.GetDirectoryName(FileName) & "\" & Path.GetFileNameWithoutExtension(FileName) & ".xml"
                DataSetSteel.WriteXml(xmlname)
                My.Settings.CurrentXMLdb = xmlname
                ChkIsEditable.Enabled = True
                SaveAsToolStripMenuItem.Enabled = True
                SaveToolStripMenuItem.Enabled = True
                If FlagError Then MsgBox("The following -Steel Grade- are not unique and have been ignored:" & vbLf & ErrMsg, MsgBoxStyle.Critical, Application.ProductName)
            Catch ex As Exception
                MsgBox("PontiEC4 has not been able to import the file." & vbLf & "Details: " & ex.Message, MsgBoxStyle.Critical, Application.ProductName)
            End Try
    End Sub
    Private Sub LegaTabelle()
        ' Mono drops the DataMember of the two child sources while the designer code runs, and binds
        ' grid columns only to rows it can see: set them again and bind the grids anew, so fy and fu
        ' follow the selected grade.
        FKDataTableGradeDataTablefyBindingSource.DataMember = "FK_DataTableGrade_DataTablefy"
        FKDataTableGradeDataTablefuBindingSource.DataMember = "FK_DataTableGrade_DataTablefu"
        DGVSteelfy.DataSource = Nothing
        DGVSteelfy.DataSource = FKDataTableGradeDataTablefyBindingSource
        DGVSteelfu.DataSource = Nothing
        DGVSteelfu.DataSource = FKDataTableGradeDataTablefuBindingSource
    End Sub
    ''' <summary>
    ''' Unchecks editing first, so any save prompt still sees the previous database and path. Next
    ''' it sets the edit and Save items from the file's read-only attribute. It then clears and
    ''' reads the data and rebinds the child grids. The path and label are updated only after
    ''' ReadXml succeeds, and exceptions from ReadXml reach the caller.
    ''' </summary>
    Private Sub ReadXML(FileName As String)
        Dim FileDB As New IO.FileInfo(FileName)
        'Verifico se il dbsteel è in sola lettura
        Me.ChkIsEditable.Checked = False
        ' A read-only file can be neither edited nor saved in place. Save As stays available to
        ' write a copy.
        If FileDB.Attributes.HasFlag(FileAttributes.ReadOnly) Then
            ChkIsEditable.Enabled = False
            SaveToolStripMenuItem.Enabled = False
        Else
            ChkIsEditable.Enabled = True
            SaveToolStripMenuItem.Enabled = True
        End If
        DataSetSteel.Clear()
        DataSetSteel.ReadXml(FileName)
        LegaTabelle()
        My.Settings.CurrentXMLdb = FileName
        LblStandard.Text = Path.GetFileNameWithoutExtension(FileName)
    End Sub

    ''' <summary>
    ''' Each standard's menu item loads a fixed file from the DBSteel folder under the application
    ''' path, and shows the missing-file message if it is absent.
    ''' </summary>
    Private Sub EN199311ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EN199311ToolStripMenuItem.Click
        Dim PathXML As String = FormPrincipale.RefAppPath & "\DBSteel\EN1993-1-1 Table 3.1.xml"
        If File.Exists(PathXML) Then
            ReadXML(PathXML)
        Else
            MsgBox("File " & PathXML & My.Resources.FormDBSteel_msg1, MsgBoxStyle.Critical, Application.ProductName)
        End If
    End Sub
    Private Sub EN100252ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EN100252ToolStripMenuItem.Click
        Dim PathXML As String = FormPrincipale.RefAppPath & "\DBSteel\10025-2 Table 6.xml"
        If File.Exists(PathXML) Then
            ReadXML(PathXML)
        Else
            MsgBox("File " & PathXML & My.Resources.FormDBSteel_msg1, MsgBoxStyle.Critical, Application.ProductName)
        End If
    End Sub
    Private Sub EN100253ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EN100253ToolStripMenuItem.Click
        Dim PathXML As String = FormPrincipale.RefAppPath & "\DBSteel\10025-3 Table 4.xml"
        If File.Exists(PathXML) Then
            ReadXML(PathXML)
        Else
            MsgBox("File " & PathXML & My.Resources.FormDBSteel_msg1, MsgBoxStyle.Critical, Application.ProductName)
        End If
    End Sub
    Private Sub EN100254ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EN100254ToolStripMenuItem1.Click
        Dim PathXML As String = FormPrincipale.RefAppPath & "\DBSteel\10025-4 Table 4.xml"
        If File.Exists(PathXML) Then
            ReadXML(PathXML)
        Else
            MsgBox("File " & PathXML & My.Resources.FormDBSteel_msg1, MsgBoxStyle.Critical, Application.ProductName)
        End If
    End Sub
    Private Sub EN100255ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles EN100255ToolStripMenuItem2.Click
        Dim PathXML As String = FormPrincipale.RefAppPath & "\DBSteel\10025-5 Table 4.xml"
        If File.Exists(PathXML) Then
            ReadXML(PathXML)
        Else
            MsgBox("File " & PathXML & My.Resources.FormDBSteel_msg1, MsgBoxStyle.Critical, Application.ProductName)
        End If
    End Sub
    Private Sub EN100256ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles EN100256ToolStripMenuItem3.Click
        Dim PathXML As String = FormPrincipale.RefAppPath & "\DBSteel\10025-6 Table 4.xml"
        If File.Exists(PathXML) Then
            ReadXML(PathXML)
        Else
            MsgBox("File " & PathXML & My.Resources.FormDBSteel_msg1, MsgBoxStyle.Critical, Application.ProductName)
        End If
    End Sub

    ''' <summary>
    ''' One context menu is shared by the grids. SourceControl gives the grid that was
    ''' right-clicked, so the copy acts on the grid the menu was opened from.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        CopyDatagridView(CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, DataGridView))
    End Sub
End Class
