' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer (Crystal Reports): shows a
' report's data plainly on screen, its header lines above and one grid per body table, with
' buttons to print it (plain text through PrintDocument) or export it (text, CSV, HTML).
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly oTools As New ToolStrip()
        Private ReadOnly butPrint As New ToolStripButton("Print")
        Private ReadOnly butExport As New ToolStripButton("Export")
        Private ReadOnly lblHeader As New Label()
        Private ReadOnly oBody As New Panel()
        Private oReportSource As Object

        Public Sub New()
            oTools.GripStyle = ToolStripGripStyle.Hidden
            oTools.Items.Add(butPrint)
            oTools.Items.Add(butExport)
            AddHandler butPrint.Click, Sub() PrintReport()
            AddHandler butExport.Click, Sub() ExportReport()

            lblHeader.Dock = DockStyle.Top
            lblHeader.AutoSize = False
            lblHeader.Padding = New Padding(6)

            oBody.Dock = DockStyle.Fill

            Controls.Add(oBody)
            Controls.Add(lblHeader)
            Controls.Add(oTools)
            RefreshReport()
        End Sub

        ''' <summary>The report shown: a ReportDocument. Anything else shows nothing.</summary>
        Public Property ReportSource As Object
            Get
                Return oReportSource
            End Get
            Set(value As Object)
                oReportSource = value
                RefreshReport()
            End Set
        End Property

        Private ReadOnly Property Report As ReportDocument
            Get
                ' Only a ReportDocument is shown here. The Crystal Reports viewer also takes the
                ' path of a report file as its ReportSource.
                Return TryCast(oReportSource, ReportDocument)
            End Get
        End Property

        ''' <summary>Puts the report's current data on screen again.</summary>
        Public Sub RefreshReport()
            ' This stub only redraws from the report's current data. The Crystal Reports viewer's
            ' refresh runs the report again and can ask for parameters and database logons.
            oBody.Controls.Clear()
            Dim oReport As ReportDocument = Report
            butPrint.Enabled = oReport IsNot Nothing
            butExport.Enabled = oReport IsNot Nothing
            If oReport Is Nothing Then
                lblHeader.Text = ""
                lblHeader.Height = 0
                Exit Sub
            End If

            Dim oLines As New List(Of String) From {oReport.ReportTitle}
            oLines.AddRange(PlainReport.HeaderLines(oReport))
            lblHeader.Text = String.Join(Environment.NewLine, oLines)
            lblHeader.Font = New Font(Font, FontStyle.Bold)
            lblHeader.Height = oLines.Count * (lblHeader.Font.Height + 2) + 12

            Dim oSections As List(Of PlainSection) = PlainReport.Sections(oReport)
            If oSections.Count = 1 Then
                oBody.Controls.Add(NewGrid(oSections(0)))
            ElseIf oSections.Count > 1 Then
                ' Where the Crystal Reports viewer renders the report's designed pages, with page
                ' navigation, zoom, search and a group tree, this stub shows only header text and
                ' each body table as a raw grid.
                Dim oTabs As New TabControl With {.Dock = DockStyle.Fill}
                For Each oSection As PlainSection In oSections
                    Dim oPage As New TabPage(oSection.Caption & " (" & oSection.Table.Rows.Count & ")")
                    oPage.Controls.Add(NewGrid(oSection))
                    oTabs.TabPages.Add(oPage)
                Next
                oBody.Controls.Add(oTabs)
            End If
        End Sub

        Private Function NewGrid(oSection As PlainSection) As DataGridView
            Dim oGrid As New DataGridView With {
                .Dock = DockStyle.Fill,
                .ReadOnly = True,
                .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False,
                .RowHeadersVisible = False,
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            AddHandler oGrid.CellFormatting,
                Sub(sender As Object, e As DataGridViewCellFormattingEventArgs)
                    If e.Value IsNot Nothing Then
                        e.Value = PlainReport.FormatValue(e.Value)
                        e.FormattingApplied = True
                    End If
                End Sub
            oGrid.DataSource = oSection.Table
            Return oGrid
        End Function

        ''' <summary>Asks for a printer and prints the report there as plain text.</summary>
        Public Sub PrintReport()
            Dim oReport As ReportDocument = Report
            If oReport Is Nothing Then Exit Sub
            Using oDialog As New PrintDialog()
                oDialog.AllowSomePages = True
                oDialog.PrinterSettings.FromPage = 1
                oDialog.PrinterSettings.ToPage = 9999
                If oReport.PrintOptions.PrinterName <> "" Then oDialog.PrinterSettings.PrinterName = oReport.PrintOptions.PrinterName
                If oDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                Dim oSettings = oDialog.PrinterSettings
                oReport.PrintOptions.PrinterName = oSettings.PrinterName
                Dim bSome As Boolean = oSettings.PrintRange = Printing.PrintRange.SomePages
                Try
                    oReport.PrintToPrinter(oSettings.Copies, oSettings.Collate, If(bSome, oSettings.FromPage, 0), If(bSome, oSettings.ToPage, 0))
                Catch ex As Exception
                    MessageBox.Show(Me, ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Sub

        ''' <summary>Asks for a file and exports the report to it in the format its extension picks.</summary>
        Public Sub ExportReport()
            Dim oReport As ReportDocument = Report
            If oReport Is Nothing Then Exit Sub
            Using oDialog As New SaveFileDialog()
                ' Only these four formats are offered, chosen by the filter index. The Crystal
                ' Reports viewer's export also offers formats such as PDF, Word and Excel.
                oDialog.Filter = "HTML (*.html)|*.html|CSV (*.csv)|*.csv|Tab separated text (*.tsv)|*.tsv|Text (*.txt)|*.txt"
                oDialog.FileName = oReport.ReportTitle
                ' A folder every machine has: Mono's dialog refuses every path while its folder is missing.
                oDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                If oDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                Dim oFormats As ExportFormatType() = {ExportFormatType.HTML40, ExportFormatType.CharacterSeparatedValues, ExportFormatType.TabSeperatedText, ExportFormatType.Text}
                Try
                    oReport.ExportToDisk(oFormats(Math.Max(0, oDialog.FilterIndex - 1)), oDialog.FileName)
                Catch ex As Exception
                    MessageBox.Show(Me, ex.Message, "Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Sub

    End Class

End Namespace
