Imports System.IO
Imports Xunit
Imports com.sap.bi.et.Communication.RZX0

''' <summary>
''' Each step checks what BExTableServices writes against what it reads back: several tables in one
''' XML file, one table alone, hand-written XML and tab-text files, and HTML pages.
''' </summary>
Public Class TableServicesTests

    <Fact>
    Public Sub TablesToXMLAndTableToXML_WriteTablesThatTableFromXMLReadsBack()
        ' Each run gets its own folder under the temporary path, named by a fresh GUID, so it
        ' reads only files it wrote itself.
        Dim lFolder As String = Path.Combine(Path.GetTempPath(), "bex-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(lFolder)
        Dim lEltDir As New RSZ_X_ELTDIRTable
        ' Rows are added with E2 before E1 on purpose. The reads below return them ordered by
        ' ELTUID, so the order of the file does not follow the order of insertion.
        lEltDir.Add(New RSZ_X_ELTDIR With {.ELTUID = "E2", .DEFTP = "SEL"})
        lEltDir.Add(New RSZ_X_ELTDIR With {.ELTUID = "E1", .REUSABLE = "X", .DEFTP = "REP"})
        Dim lRange As New RSZ_X_RANGETable
        ' RANGE rows also come back ordered by element, so E1's ENUM "2" precedes E2's "1".
        lRange.Add(New RSZ_X_RANGE With {.ELTUID = "E2", .IOBJNM = "0PLANT", .ENUM = "1"})
        lRange.Add(New RSZ_X_RANGE With {.ELTUID = "E1", .IOBJNM = "0PLANT", .ENUM = "2"})
        Dim lXRef As New RSZ_X_ELTXREFTable
        lXRef.Add(New RSZ_X_ELTXREF With {.SELTUID = "S2"})
        lXRef.Add(New RSZ_X_ELTXREF With {.SELTUID = "S1"})
        ' This table is keyed by a plain string rather than a QueryTableName value, and nothing
        ' below reads it back.
        Dim lWhereUsed As New RSZ_X_ELTXREFTable
        lWhereUsed.Add(New RSZ_X_ELTXREF With {.SELTUID = "W1"})
        Dim lTables As New Hashtable From {
            {IRZX0.QueryTableName.RszEltDir, lEltDir}, {IRZX0.QueryTableName.RszRange, lRange},
            {IRZX0.QueryTableName.RszEltXRef, lXRef}, {"WhereUsed", lWhereUsed}}

        ' Every table of the hashtable goes into the single file folder\Query.xml. TableFromXML
        ' then selects one table's rows by the row element name, such as RSZ_X_ELTDIR.
        BExTableServices.TablesToXML(lFolder, "Query", lTables)
        Assert.True(File.Exists(Path.Combine(lFolder, "Query.xml")))

        Dim lReadEltDir As New RSZ_X_ELTDIRTable
        BExTableServices.TableFromXML(lFolder, "Query", "RSZ_X_ELTDIR", lReadEltDir, GetType(RSZ_X_ELTDIR))
        Assert.Equal({"E1", "E2"}, lReadEltDir.Cast(Of RSZ_X_ELTDIR).Select(Function(r) r.ELTUID))
        ' REUSABLE was never set on E2, yet it reads back as "". An unset field comes back as an
        ' empty string.
        Assert.Equal({"X", "REP", "", "SEL"}, {lReadEltDir(0).REUSABLE, lReadEltDir(0).DEFTP, lReadEltDir(1).REUSABLE, lReadEltDir(1).DEFTP})
        Dim lReadRange As New RSZ_X_RANGETable
        BExTableServices.TableFromXML(lFolder, "Query", "RSZ_X_RANGE", lReadRange, GetType(RSZ_X_RANGE))
        Assert.Equal({"2", "1"}, lReadRange.Cast(Of RSZ_X_RANGE).Select(Function(r) r.ENUM))
        Dim lReadXRef As New RSZ_X_ELTXREFTable
        BExTableServices.TableFromXML(lFolder, "Query", "RSZ_X_ELTXREF", lReadXRef, GetType(RSZ_X_ELTXREF))
        Assert.Equal({"S1", "S2"}, lReadXRef.Cast(Of RSZ_X_ELTXREF).Select(Function(r) r.SELTUID))

        ' TableToXML writes one table to its own file, here EltDir.xml, under the same row element
        ' name.
        BExTableServices.TableToXML(lFolder, "EltDir", "RSZ_X_ELTDIR", lEltDir)
        Dim lReadSingle As New RSZ_X_ELTDIRTable
        BExTableServices.TableFromXML(lFolder, "EltDir", "RSZ_X_ELTDIR", lReadSingle, GetType(RSZ_X_ELTDIR))
        Assert.Equal({"E1", "E2"}, lReadSingle.Cast(Of RSZ_X_ELTDIR).Select(Function(r) r.ELTUID))
        ' A row without an element keeps that field's default.
        File.WriteAllText(Path.Combine(lFolder, "Part.xml"), "<Tables><RSZ_X_ELTDIR><ELTUID>E3</ELTUID><DEFTP>SEL</DEFTP></RSZ_X_ELTDIR><RSZ_X_ELTDIR><ELTUID>E4</ELTUID></RSZ_X_ELTDIR></Tables>")
        ' The hand-written file shows the layout the reader accepts: a Tables root, one element
        ' per row named after the row type, and one child element per field.
        Dim lPart As New RSZ_X_ELTDIRTable
        BExTableServices.TableFromXML(lFolder, "Part", "RSZ_X_ELTDIR", lPart, GetType(RSZ_X_ELTDIR))
        Assert.Equal({"E3", "SEL", "E4", ""}, {lPart(0).ELTUID, lPart(0).DEFTP, lPart(1).ELTUID, lPart(1).DEFTP})

        ' One row of a one-field type stays; a blank one is dropped.
        Dim lCalcHeader As String = "=*-*-*-*=" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "1" & vbCrLf & "RSZ_X_CALC" & vbCrLf & vbCrLf & "ELTUID" & vbCrLf
        File.WriteAllText(Path.Combine(lFolder, "C_T_CALC.txt"), lCalcHeader & "CALC1" & vbCrLf)
        Dim lCalc As New RSZ_X_CALCTable
        ' The file read is folder\C_T_CALC.txt, built from the name plus ".txt".
        BExTableServices.TableFromTXT(lFolder, "C_T_CALC", lCalc, GetType(RSZ_X_CALC))
        Assert.Equal("CALC1", lCalc.Cast(Of RSZ_X_CALC).Single().ELTUID)
        File.WriteAllText(Path.Combine(lFolder, "C_T_CALC.txt"), lCalcHeader & vbCrLf)
        ' The same lCalc is read into again. The Empty assertion shows that the earlier CALC1 row
        ' is gone and that the blank data line produces no row.
        BExTableServices.TableFromTXT(lFolder, "C_T_CALC", lCalc, GetType(RSZ_X_CALC))
        Assert.Empty(lCalc)

        ' A collection of tables: each under its own name, with its rows.
        Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "bw"))
        ' Table2HTML takes an ArrayList of DictionaryEntry pairs of name and table, and returns a
        ' file path whose content is read here.
        Dim lPage As String = File.ReadAllText(BExTableServices.Table2HTML(New ArrayList From {
            New DictionaryEntry("EltDirTable", lEltDir), New DictionaryEntry("XRefTable", lXRef)}))
        ' Both the entry names and cell values from each table must appear in the page: REP comes
        ' from EltDir and S2 from XRef.
        Assert.Contains("EltDirTable", lPage)
        Assert.Contains("XRefTable", lPage)
        Assert.Contains("REP", lPage)
        Assert.Contains("S2", lPage)
        ' An empty table gives a complete page.
        Assert.Contains("</HTML>", File.ReadAllText(BExTableServices.Table2HTML(New RSZ_X_ELTDIRTable)))
        ' The folder is deleted recursively, together with every file written into it.
        Directory.Delete(lFolder, True)
    End Sub

End Class
