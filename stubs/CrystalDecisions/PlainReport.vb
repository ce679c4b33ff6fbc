' Part of the Crystal Reports stand-in: puts a report's data out plainly, with no layout engine.
' The header tables become "field: value" lines, the body tables rows and columns (optionally
' grouped on one column), as text lines, separated values or an HTML page.
Imports System.Data
Imports System.Globalization
Imports System.Linq
Imports System.Net
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions

    ''' <summary>One body table of a report, ready to put out: visible columns, rows in order.</summary>
    Friend Class PlainSection
        Public Caption As String
        Public Table As DataTable
        ''' <summary>The column the rows are grouped on, or Nothing.</summary>
        Public GroupColumn As String
    End Class

    Friend Module PlainReport

        Private Const MAX_TEXT_WIDTH As Integer = 40

        ''' <summary>
        ''' Every Decimal, Double or Single comes out with exactly two decimals in the current
        ''' culture, and every date as a short date, plus a short time unless it falls at midnight.
        ''' Crystal Reports instead formats each field as the report design sets it.
        ''' </summary>
        Public Function FormatValue(oValue As Object) As String
            If oValue Is Nothing OrElse TypeOf oValue Is DBNull Then Return ""
            If TypeOf oValue Is Date Then
                Dim d As Date = CDate(oValue)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToShortDateString()
                Return d.ToShortDateString() & " " & d.ToShortTimeString()
            End If
            If TypeOf oValue Is Decimal OrElse TypeOf oValue Is Double OrElse TypeOf oValue Is Single Then
                Return Convert.ToDecimal(oValue).ToString("0.00", CultureInfo.CurrentCulture)
            End If
            Return Convert.ToString(oValue, CultureInfo.CurrentCulture)
        End Function

        Private Function IsNumeric(oColumn As DataColumn) As Boolean
            Select Case Type.GetTypeCode(oColumn.DataType)
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.SByte,
                     TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>The header tables' non-empty fields, then the parameter values.</summary>
        Public Function HeaderLines(oReport As ReportDocument) As List(Of String)
            Dim oLines As New List(Of String)
            Dim oData As DataSet = oReport.Data
            If oData IsNot Nothing Then
                For Each sName As String In oReport.LayoutHeaderTables
                    If Not oData.Tables.Contains(sName) Then Continue For
                    Dim oTable As DataTable = oData.Tables(sName)
                    For Each oRow As DataRow In oTable.Rows
                        If oRow.RowState = DataRowState.Deleted Then Continue For
                        For Each oColumn As DataColumn In oTable.Columns
                            Dim sValue As String = FormatValue(oRow(oColumn))
                            If sValue.Trim() <> "" Then oLines.Add(oColumn.Caption & ": " & sValue)
                        Next
                    Next
                Next
            End If
            ' Every parameter value given is put out as a header line after the header tables'
            ' fields. In Crystal Reports a parameter appears only where the report design places
            ' its field.
            For Each oPair In oReport.Parameters
                oLines.Add(oPair.Key & ": " & FormatValue(oPair.Value))
            Next
            Return oLines
        End Function

        ''' <summary>The body tables the report shows, in its order, as they are put out.</summary>
        Public Function Sections(oReport As ReportDocument) As List(Of PlainSection)
            Dim oSections As New List(Of PlainSection)
            Dim oData As DataSet = oReport.Data
            If oData Is Nothing Then Return oSections

            Dim oHeader As String() = oReport.LayoutHeaderTables
            Dim oNames As New List(Of String)
            If oReport.LayoutBodyTables Is Nothing Then
                For Each oTable As DataTable In oData.Tables
                    If Not oHeader.Contains(oTable.TableName, StringComparer.OrdinalIgnoreCase) Then oNames.Add(oTable.TableName)
                Next
            Else
                oNames.AddRange(oReport.LayoutBodyTables)
            End If

            Dim oHidden As String() = oReport.LayoutHiddenColumns
            Dim sGroup As String = oReport.LayoutGroupField
            For Each sName As String In oNames
                If Not oData.Tables.Contains(sName) Then Continue For
                Dim oSource As DataTable = oData.Tables(sName)
                Dim oShown As New DataTable(oSource.TableName)
                Dim oColumns As New List(Of DataColumn)
                For Each oColumn As DataColumn In oSource.Columns
                    If oHidden.Contains(oColumn.ColumnName, StringComparer.OrdinalIgnoreCase) Then Continue For
                    oShown.Columns.Add(oColumn.ColumnName, oColumn.DataType).Caption = oColumn.Caption
                    oColumns.Add(oColumn)
                Next

                Dim oRows As IEnumerable(Of DataRow) = oSource.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted)
                Dim oSection As New PlainSection With {.Caption = oSource.TableName, .Table = oShown}
                If Not String.IsNullOrEmpty(sGroup) AndAlso oShown.Columns.Contains(sGroup) Then
                    ' OrderBy keeps the source order inside each group.
                    oSection.GroupColumn = oShown.Columns(sGroup).ColumnName
                    oRows = oRows.OrderBy(Function(r) r(sGroup), New NullFirstComparer())
                End If
                For Each oRow As DataRow In oRows
                    oShown.Rows.Add(oColumns.Select(Function(c) oRow(c)).ToArray())
                Next
                oShown.AcceptChanges()
                oSections.Add(oSection)
            Next
            Return oSections
        End Function

        Private Class NullFirstComparer
            Implements IComparer(Of Object)
            Public Function Compare(x As Object, y As Object) As Integer Implements IComparer(Of Object).Compare
                Dim bX As Boolean = x Is Nothing OrElse TypeOf x Is DBNull
                Dim bY As Boolean = y Is Nothing OrElse TypeOf y Is DBNull
                If bX OrElse bY Then Return If(bX, 0, 1) - If(bY, 0, 1)
                Return Comparer.Default.Compare(x, y)
            End Function
        End Class

        Public Function ToTextLines(oReport As ReportDocument) As List(Of String)
            Dim oLines As New List(Of String)
            Dim sTitle As String = oReport.ReportTitle
            oLines.Add(sTitle)
            oLines.Add(New String("="c, Math.Max(3, sTitle.Length)))
            oLines.AddRange(HeaderLines(oReport))

            For Each oSection As PlainSection In Sections(oReport)
                Dim oTable As DataTable = oSection.Table
                oLines.Add("")
                oLines.Add(oSection.Caption)
                Dim iWidths(oTable.Columns.Count - 1) As Integer
                For i As Integer = 0 To oTable.Columns.Count - 1
                    iWidths(i) = oTable.Columns(i).Caption.Length
                    For Each oRow As DataRow In oTable.Rows
                        iWidths(i) = Math.Max(iWidths(i), FormatValue(oRow(i)).Length)
                    Next
                    iWidths(i) = Math.Min(iWidths(i), MAX_TEXT_WIDTH) ' a longer value runs on past its column
                Next
                oLines.Add(TextRow(oTable, iWidths, Function(i) oTable.Columns(i).Caption))
                oLines.Add(String.Join("  ", iWidths.Select(Function(w) New String("-"c, w))))

                Dim sLastGroup As String = Nothing
                For Each oRow As DataRow In oTable.Rows
                    If oSection.GroupColumn IsNot Nothing Then
                        Dim sGroup As String = FormatValue(oRow(oSection.GroupColumn))
                        If sLastGroup Is Nothing OrElse sGroup <> sLastGroup Then
                            oLines.Add("[" & oTable.Columns(oSection.GroupColumn).Caption & ": " & sGroup & "]")
                            sLastGroup = sGroup
                        End If
                    End If
                    oLines.Add(TextRow(oTable, iWidths, Function(i) FormatValue(oRow(i))))
                Next
                oLines.Add("(" & oTable.Rows.Count & " rows)")
            Next
            Return oLines
        End Function

        Private Function TextRow(oTable As DataTable, iWidths As Integer(), oCell As Func(Of Integer, String)) As String
            Dim oParts As New List(Of String)
            For i As Integer = 0 To iWidths.Length - 1
                Dim sText As String = oCell(i)
                oParts.Add(If(IsNumeric(oTable.Columns(i)), sText.PadLeft(iWidths(i)), sText.PadRight(iWidths(i))))
            Next
            Return String.Join("  ", oParts).TrimEnd()
        End Function

        Public Function ToSeparated(oReport As ReportDocument, cSeparator As Char) As String
            Dim oOut As New StringBuilder
            Dim oField As Func(Of String, String) =
                Function(s)
                    If cSeparator = ControlChars.Tab Then Return s.Replace(ControlChars.Tab, " "c).Replace(vbCr, " ").Replace(vbLf, " ")
                    If s.IndexOfAny(New Char() {cSeparator, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & s.Replace("""", """""") & """"
                    Return s
                End Function
            oOut.AppendLine(oField(oReport.ReportTitle))
            For Each sLine As String In HeaderLines(oReport)
                Dim iColon As Integer = sLine.IndexOf(": ")
                oOut.AppendLine(oField(sLine.Substring(0, iColon)) & cSeparator & oField(sLine.Substring(iColon + 2)))
            Next
            For Each oSection As PlainSection In Sections(oReport)
                Dim oTable As DataTable = oSection.Table
                oOut.AppendLine()
                oOut.AppendLine(oField(oSection.Caption))
                oOut.AppendLine(String.Join(cSeparator, oTable.Columns.Cast(Of DataColumn)().Select(Function(c) oField(c.Caption))))
                For Each oRow As DataRow In oTable.Rows
                    oOut.AppendLine(String.Join(cSeparator, oRow.ItemArray.Select(Function(v) oField(FormatValue(v)))))
                Next
            Next
            Return oOut.ToString()
        End Function

        Public Function ToHtml(oReport As ReportDocument) As String
            Dim H As Func(Of String, String) = Function(s) WebUtility.HtmlEncode(s)
            Dim oOut As New StringBuilder
            oOut.AppendLine("<!DOCTYPE html>")
            oOut.AppendLine("<html><head><meta charset=""utf-8""><title>" & H(oReport.ReportTitle) & "</title></head><body>")
            oOut.AppendLine("<h1>" & H(oReport.ReportTitle) & "</h1>")
            Dim oHeader As List(Of String) = HeaderLines(oReport)
            If oHeader.Count > 0 Then
                oOut.AppendLine("<table>")
                For Each sLine As String In oHeader
                    Dim iColon As Integer = sLine.IndexOf(": ")
                    oOut.AppendLine("<tr><th align=""left"">" & H(sLine.Substring(0, iColon)) & "</th><td>" & H(sLine.Substring(iColon + 2)) & "</td></tr>")
                Next
                oOut.AppendLine("</table>")
            End If
            For Each oSection As PlainSection In Sections(oReport)
                Dim oTable As DataTable = oSection.Table
                oOut.AppendLine("<h2>" & H(oSection.Caption) & "</h2>")
                oOut.AppendLine("<table border=""1"" cellspacing=""0"" cellpadding=""3"">")
                oOut.AppendLine("<tr>" & String.Concat(oTable.Columns.Cast(Of DataColumn)().Select(Function(c) "<th>" & H(c.Caption) & "</th>")) & "</tr>")
                Dim sLastGroup As String = Nothing
                For Each oRow As DataRow In oTable.Rows
                    If oSection.GroupColumn IsNot Nothing Then
                        Dim sGroup As String = FormatValue(oRow(oSection.GroupColumn))
                        If sLastGroup Is Nothing OrElse sGroup <> sLastGroup Then
                            oOut.AppendLine("<tr><th colspan=""" & oTable.Columns.Count & """ align=""left"">" & H(oTable.Columns(oSection.GroupColumn).Caption & ": " & sGroup) & "</th></tr>")
                            sLastGroup = sGroup
                        End If
                    End If
                    oOut.Append("<tr>")
                    For i As Integer = 0 To oTable.Columns.Count - 1
                        oOut.Append(If(IsNumeric(oTable.Columns(i)), "<td align=""right"">", "<td>") & H(FormatValue(oRow(i))) & "</td>")
                    Next
                    oOut.AppendLine("</tr>")
                Next
                oOut.AppendLine("</table>")
            Next
            oOut.AppendLine("</body></html>")
            Return oOut.ToString()
        End Function

    End Module

End Namespace
