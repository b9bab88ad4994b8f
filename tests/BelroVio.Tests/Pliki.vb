Imports System.IO.Compression
Imports System.Security

''' <summary>Input files as the client's and collectors' programs write them.</summary>
Public Module Pliki
    ''' <summary>
    ''' Writes the lines to the pliki folder under Katalog in code page 1250, replacing any file of
    ''' that name, and returns the full path for the import under test.
    ''' </summary>
    Public Function Plik(ByVal nazwa As String, ParamArray wiersze As String()) As String
        Dim sciezka = Path.Combine(Katalog, "pliki", nazwa)
        File.WriteAllLines(sciezka, wiersze, Text.Encoding.GetEncoding(1250))
        Return sciezka
    End Function

    ''' <summary>An .xlsx workbook with one sheet; the first row names the columns; numbers stay numbers.</summary>
    Public Function Arkusz(ByVal nazwa As String, ByVal nazwa_arkusza As String, ParamArray wiersze As Object()()) As String
        Dim sciezka = Path.Combine(Katalog, "pliki", nazwa)
        Dim xml As New Text.StringBuilder("<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>")
        For r = 0 To wiersze.Length - 1
            xml.Append("<row r=""" & r + 1 & """>")
            For k = 0 To wiersze(r).Length - 1
                ' Column letters come from 65+k, so value 0 lands in column A and value 2 in C;
                ' for row 0 the addresses run A1, B1, C1.
                Dim adres = Chr(65 + k) & (r + 1)
                ' Strings go in as inline text escaped by SecurityElement.Escape; other values are
                ' written in invariant culture, so 12.5 keeps its point.
                If TypeOf wiersze(r)(k) Is String Then
                    xml.Append("<c r=""" & adres & """ t=""inlineStr""><is><t>" & SecurityElement.Escape(CStr(wiersze(r)(k))) & "</t></is></c>")
                Else
                    xml.Append("<c r=""" & adres & """><v>" & Convert.ToString(wiersze(r)(k), Globalization.CultureInfo.InvariantCulture) & "</v></c>")
                End If
            Next
            xml.Append("</row>")
        Next
        xml.Append("</sheetData></worksheet>")
        ' Five parts make the package: content types, the root relationship to the workbook, the
        ' workbook naming the sheet, its relationship to sheet1.xml, and the sheet. The Using
        ' closes the archive before the path is returned.
        Using strumien = File.Create(sciezka), zip As New ZipArchive(strumien, ZipArchiveMode.Create)
            Dim dodaj = Sub(n As String, tresc As String)
                            Using w As New StreamWriter(zip.CreateEntry(n).Open())
                                w.Write(tresc)
                            End Using
                        End Sub
            dodaj("[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>")
            dodaj("_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
            dodaj("xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""" & nazwa_arkusza & """ sheetId=""1"" r:id=""rId1""/></sheets></workbook>")
            dodaj("xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>")
            dodaj("xl/worksheets/sheet1.xml", xml.ToString)
        End Using
        Return sciezka
    End Function

    ''' <summary>The newest file in a folder whose name fits the pattern, read as lines.</summary>
    Public Function Najnowszy(ByVal folder As String, ByVal wzor As String) As String()
        ' The newest match is the one with the latest LastWriteTime; Last throws when nothing
        ' matches the pattern.
        Dim f = New DirectoryInfo(Path.Combine(Katalog, folder)).GetFiles(wzor).OrderBy(Function(x) x.LastWriteTime).Last
        Return File.ReadAllLines(f.FullName)
    End Function
End Module

Public Module Pliki_DBF
    ''' <summary>A dBase file: fields as "NAME:type:length" (C text, N number, D date yyyyMMdd).</summary>
    Public Function Dbf(ByVal nazwa As String, ByVal pola As String(), ParamArray wiersze As String()()) As String
        ' Each field spec is split on colons into name, type letter and length, e.g. NRTOW:C:10;
        ' the record length is 1 plus the sum of the lengths.
        Dim opis = pola.Select(Function(p) p.Split(":"c)).ToList
        Dim dlugosc = 1 + opis.Sum(Function(p) CInt(p(2)))
        Dim m As New MemoryStream
        Dim w As New BinaryWriter(m)
        ' The header is 4+4+2+2+20=32 bytes: the fixed leading bytes, the record count as a 32-bit
        ' integer, the header and record lengths as 16-bit values, and 20 zero bytes.
        w.Write(New Byte() {4, 126, 1, 1})
        w.Write(wiersze.Length)
        ' The header length counts the 32-byte header, 32 bytes per field and one ending byte, so
        ' nine fields give 32+288+1=321.
        w.Write(CShort(32 + 32 * opis.Count + 1))
        w.Write(CShort(dlugosc))
        w.Write(New Byte(19) {})
        For Each p In opis
            ' Each field descriptor is 11+1+4+1+15=32 bytes: the name zero-padded to 11, the type
            ' letter, four zeros, the length, and fifteen zeros.
            w.Write(Text.Encoding.ASCII.GetBytes(p(0).PadRight(11, Chr(0))))
            w.Write(CByte(AscW(p(1))))
            w.Write(New Byte(3) {})
            w.Write(CByte(CInt(p(2))))
            w.Write(New Byte(14) {})
        Next
        w.Write(CByte(&HD))
        For Each r In wiersze
            ' Every record starts with one space byte, which is the 1 in the record length. N
            ' values are padded on the left and other values on the right, up to the field length.
            w.Write(CByte(AscW(" "c)))
            For k = 0 To opis.Count - 1
                Dim n = CInt(opis(k)(2))
                w.Write(Text.Encoding.GetEncoding(1250).GetBytes(If(opis(k)(1) = "N", r(k).PadLeft(n), r(k).PadRight(n))))
            Next
        Next
        w.Write(CByte(&H1A))
        Dim sciezka = Path.Combine(Katalog, "pliki", nazwa)
        File.WriteAllBytes(sciezka, m.ToArray)
        Return sciezka
    End Function
End Module
