Imports System.IO
Imports System.IO.Compression
Imports System.Text

''' <summary>
''' Writes a small .xlsx workbook: one sheet per entry, rows of cells (Nothing empty, numbers as numbers, the rest
''' as text).
''' </summary>
Public Module Workbook
    Private Const Main As String = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
    Private Const Rel As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
    Private Const PackageRel As String = "http://schemas.openxmlformats.org/package/2006/relationships"

    Public Sub Save(ByVal file As String, ByVal sheets As List(Of KeyValuePair(Of String, Object()())))
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Dim types As New StringBuilder, names As New StringBuilder, rels As New StringBuilder
        Using zip As ZipArchive = ZipFile.Open(file, ZipArchiveMode.Create)
            For n As Integer = 1 To sheets.Count
                types.AppendFormat("<Override PartName=""/xl/worksheets/sheet{0}.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/>", n)
                names.AppendFormat("<sheet name=""{0}"" sheetId=""{1}"" r:id=""rId{1}""/>", sheets(n - 1).Key, n)
                rels.AppendFormat("<Relationship Id=""rId{0}"" Type=""{1}/worksheet"" Target=""worksheets/sheet{0}.xml""/>", n, Rel)
                Dim data As New StringBuilder
                Dim rows As Object()() = sheets(n - 1).Value
                For r As Integer = 0 To rows.Length - 1
                    data.AppendFormat("<row r=""{0}"">", r + 1)
                    For c As Integer = 0 To rows(r).Length - 1
                        Dim v As Object = rows(r)(c)
                        Dim ref As String = Chr(65 + c) & (r + 1)
                        If v Is Nothing Then Continue For
                        If TypeOf v Is String Then
                            data.AppendFormat("<c r=""{0}"" t=""inlineStr""><is><t>{1}</t></is></c>", ref, Security.SecurityElement.Escape(v))
                        Else
                            data.AppendFormat("<c r=""{0}""><v>{1}</v></c>", ref, Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                        End If
                    Next
                    data.Append("</row>")
                Next
                Put(zip, "xl/worksheets/sheet" & n & ".xml", "<worksheet xmlns=""" & Main & """><sheetData>" & data.ToString() & "</sheetData></worksheet>")
            Next
            Put(zip, "[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/>" & types.ToString() & "</Types>")
            Put(zip, "_rels/.rels", "<Relationships xmlns=""" & PackageRel & """><Relationship Id=""rId1"" Type=""" & Rel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
            Put(zip, "xl/workbook.xml", "<workbook xmlns=""" & Main & """ xmlns:r=""" & Rel & """><sheets>" & names.ToString() & "</sheets></workbook>")
            Put(zip, "xl/_rels/workbook.xml.rels", "<Relationships xmlns=""" & PackageRel & """>" & rels.ToString() & "</Relationships>")
        End Using
    End Sub

    Private Sub Put(ByVal zip As ZipArchive, ByVal name As String, ByVal xml As String)
        Using w As New StreamWriter(zip.CreateEntry(name).Open())
            w.Write("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & xml)
        End Using
    End Sub

    ''' <summary>
    ''' A Booker promotions sheet as ClsBookers reads it: the selling-out dates and the promotion number in the
    ''' first rows, products from row 6 (promotion, product code, name, ..., type in column 12, quantity, amount).
    ''' </summary>
    Public Function PromotionSheet(ByVal promotionNo As Integer, ByVal ParamArray products As Object()()) As Object()()
        Dim rows As New List(Of Object()) From {
            New Object() {"SELLING OUT", Nothing, Nothing, "05 Dec 2026 to 11 Dec 2026"},
            New Object() {"PROMOTION NO " & promotionNo},
            New Object() {},
            New Object() {},
            New Object() {"No", "Code", "Description", "Pack", "Case", "Size", "GP", "MP", "Vol", "Pct", "Volume", "Type", "Qty", "Amount"}}
        rows.AddRange(products)
        Return rows.ToArray()
    End Function
End Module
