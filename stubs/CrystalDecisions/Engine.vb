' Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports): ReportDocument and
' ReportClass without a layout engine. A report keeps the data source and parameter values it is
' given and, when shown, printed or exported, puts that data out plainly: its header tables as
' "field: value" lines and its body tables as rows and columns (see PlainReport.vb).
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' Printer settings of a report. An empty PrinterName prints to the default printer.
    ''' </summary>
    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    Public Class ReportDocument
        Inherits Component

        Private oData As DataSet
        Private ReadOnly oParameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly oPrintOptions As New PrintOptions
        Private sResourceName As String = ""

        ''' <summary>The report file (.rpt) this report stands for.</summary>
        Public Overridable Property ResourceName As String
            Get
                Return sResourceName
            End Get
            Set(value As String)
                sResourceName = If(value, "")
            End Set
        End Property

        ''' <summary>The title shown above the report; by default the report file's name.</summary>
        Public Overridable ReadOnly Property ReportTitle As String
            Get
                Return Path.GetFileNameWithoutExtension(ResourceName)
            End Get
        End Property

        ''' <summary>Tables put out as "field: value" lines above the body. Nothing: none.</summary>
        Protected Overridable ReadOnly Property HeaderTableNames As String()
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>Tables put out as rows and columns, in this order. Nothing: every table that is not a header table.</summary>
        Protected Overridable ReadOnly Property BodyTableNames As String()
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>Columns of the body tables that the report leaves out.</summary>
        Protected Overridable ReadOnly Property HiddenColumnNames As String()
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>The column whose value groups the body rows; Nothing or a column the table lacks: no grouping.</summary>
        Protected Overridable ReadOnly Property GroupFieldName As String
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return oPrintOptions
            End Get
        End Property

        ''' <summary>The data the report puts out. The report keeps the set itself, not a copy.</summary>
        Public Sub SetDataSource(dataSet As DataSet)
            oData = dataSet
        End Sub

        Public Sub SetParameterValue(name As String, val As Object)
            oParameters(name) = val
        End Sub

        ''' <summary>The value given to a parameter, or Nothing when none was given.</summary>
        Protected Function ParameterValue(name As String) As Object
            Dim oValue As Object = Nothing
            If oParameters.TryGetValue(name, oValue) Then Return oValue
            Return Nothing
        End Function

        ''' <summary>
        ''' Prints the report as plain text lines. startPageN and endPageN of 0 print every page.
        ''' </summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim oLines As List(Of String) = PlainReport.ToTextLines(Me)
            Using oDoc As New PrintDocument()
                oDoc.DocumentName = ReportTitle
                If oPrintOptions.PrinterName <> "" Then oDoc.PrinterSettings.PrinterName = oPrintOptions.PrinterName
                oDoc.PrinterSettings.Copies = CShort(Math.Max(1, nCopies))
                oDoc.PrinterSettings.Collate = collated
                Using oFont As New Font(FontFamily.GenericMonospace, 8.0F)
                    Dim oPages As List(Of List(Of String)) = Nothing
                    Dim iPage As Integer = 0
                    Dim iLast As Integer = 0
                    AddHandler oDoc.PrintPage,
                        Sub(sender As Object, e As PrintPageEventArgs)
                            ' MarginBounds is in 1/100 inch, but Mono's print surface draws in points whatever PageUnit says.
                            Dim nScale As Single = If(Type.GetType("Mono.Runtime") Is Nothing, 1.0F, 0.72F)
                            Dim oArea As New RectangleF(e.MarginBounds.Left * nScale, e.MarginBounds.Top * nScale, e.MarginBounds.Width * nScale, e.MarginBounds.Height * nScale)
                            If oPages Is Nothing Then
                                ' A line wider than the printable width goes on over the next lines, indented, broken
                                ' between columns (or words) where it can be.
                                Dim iChars As Integer = Math.Max(20, CInt(Math.Floor(oArea.Width * 100 / e.Graphics.MeasureString(New String("0"c, 100), oFont).Width)))
                                Dim oFitted As New List(Of String)
                                For Each sLine As String In oLines
                                    Do While sLine.Length > iChars
                                        Dim iBreak As Integer = sLine.LastIndexOf("  ", iChars, StringComparison.Ordinal)
                                        If iBreak <= 4 Then iBreak = sLine.LastIndexOf(" "c, iChars)
                                        If iBreak <= 4 Then iBreak = iChars
                                        oFitted.Add(sLine.Substring(0, iBreak).TrimEnd())
                                        sLine = "    " & sLine.Substring(iBreak).TrimStart()
                                    Loop
                                    oFitted.Add(sLine)
                                Next
                                Dim iPerPage As Integer = Math.Max(1, CInt(Math.Floor(oArea.Height / oFont.GetHeight(e.Graphics))))
                                oPages = New List(Of List(Of String))
                                For i As Integer = 0 To oFitted.Count - 1 Step iPerPage
                                    oPages.Add(oFitted.GetRange(i, Math.Min(iPerPage, oFitted.Count - i)))
                                Next
                                If oPages.Count = 0 Then oPages.Add(New List(Of String))
                                iPage = If(startPageN > 0, Math.Min(startPageN, oPages.Count) - 1, 0)
                                iLast = If(endPageN > 0, Math.Min(endPageN, oPages.Count) - 1, oPages.Count - 1)
                            End If
                            Dim y As Single = oArea.Top
                            For Each sLine As String In oPages(iPage)
                                e.Graphics.DrawString(sLine, oFont, Brushes.Black, oArea.Left, y)
                                y += oFont.GetHeight(e.Graphics)
                            Next
                            iPage += 1
                            e.HasMorePages = iPage <= iLast
                        End Sub
                    oDoc.Print()
                End Using
            End Using
        End Sub

        ''' <summary>Writes the report's data to a file as text, CSV, tab separated text or HTML.</summary>
        Public Sub ExportToDisk(formatType As ExportFormatType, fileName As String)
            Select Case formatType
                Case ExportFormatType.Text
                    File.WriteAllLines(fileName, PlainReport.ToTextLines(Me))
                Case ExportFormatType.CharacterSeparatedValues
                    File.WriteAllText(fileName, PlainReport.ToSeparated(Me, ","c))
                Case ExportFormatType.TabSeperatedText
                    File.WriteAllText(fileName, PlainReport.ToSeparated(Me, ControlChars.Tab))
                Case ExportFormatType.HTML40
                    File.WriteAllText(fileName, PlainReport.ToHtml(Me))
                Case Else
                    Throw New NotSupportedException("Export format " & formatType.ToString() & " is not supported.")
            End Select
        End Sub

        ''' <summary>Lets go of the data and parameter values.</summary>
        Public Sub Close()
            oData = Nothing
            oParameters.Clear()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

#Region "Read by the plain renderer and the viewer"

        ''' <summary>The data source given; a layout may read it to decide what it shows.</summary>
        Protected Friend ReadOnly Property Data As DataSet
            Get
                Return oData
            End Get
        End Property

        Friend ReadOnly Property Parameters As Dictionary(Of String, Object)
            Get
                Return oParameters
            End Get
        End Property

        Friend ReadOnly Property LayoutHeaderTables As String()
            Get
                Return If(HeaderTableNames, New String() {})
            End Get
        End Property

        Friend ReadOnly Property LayoutBodyTables As String()
            Get
                Return BodyTableNames
            End Get
        End Property

        Friend ReadOnly Property LayoutHiddenColumns As String()
            Get
                Return If(HiddenColumnNames, New String() {})
            End Get
        End Property

        Friend ReadOnly Property LayoutGroupField As String
            Get
                Return GroupFieldName
            End Get
        End Property

#End Region

    End Class

    ''' <summary>
    ''' A report compiled from a report file. The derived class names the file, the title and
    ''' which tables of the data source it shows (its layout, in place of the .rpt).
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Private ReadOnly sTitle As String
        Private ReadOnly sHeaderTables As String()
        Private ReadOnly sBodyTables As String()
        Private ReadOnly sHiddenColumns As String()

        Public Sub New()
            Me.New("", "", Nothing, Nothing)
        End Sub

        Protected Sub New(resourceName As String, title As String, headerTables As String(), bodyTables As String(), Optional hiddenColumns As String() = Nothing)
            MyBase.New()
            Me.ResourceName = resourceName
            sTitle = title
            sHeaderTables = headerTables
            sBodyTables = bodyTables
            sHiddenColumns = hiddenColumns
        End Sub

        Public Overrides ReadOnly Property ReportTitle As String
            Get
                If String.IsNullOrEmpty(sTitle) Then Return MyBase.ReportTitle
                Return sTitle
            End Get
        End Property

        Protected Overrides ReadOnly Property HeaderTableNames As String()
            Get
                Return sHeaderTables
            End Get
        End Property

        Protected Overrides ReadOnly Property BodyTableNames As String()
            Get
                Return sBodyTables
            End Get
        End Property

        Protected Overrides ReadOnly Property HiddenColumnNames As String()
            Get
                Return sHiddenColumns
            End Get
        End Property

    End Class

End Namespace
