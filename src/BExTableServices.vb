' Shared helpers that move tables of typed row objects (CollectionBase lists whose items expose
' public properties) between HTML pages, fixed-width text, XML files and separator-delimited text
' files, and that index or sort them. The HTML and text writers and both readers use reflection:
' the properties of the row type act as columns. Both readers build a lookup array once per call
' that maps file column names to property positions. GetStructureType and TableCreate turn a table
' class or a name into the row type or a new empty table that TableOutput, CreateHashIndex and the
' readers expect. TableToXML names its DataTable after the structure name so that TableFromXML can
' find it again by that name.
Imports System.IO
Imports com.sap.bi.et.Communication.RZX0

''' <summary>
''' Helpers for Convertion
''' </summary>
Public Class BExTableServices

#Region "tables"

    ''' <summary>
    ''' Fixed folder used by the TableFromXML and TableToXML overloads that take no path.
    ''' </summary>
    Public Const FilePath As String = "P:\dev\com.sap.bi.et.QueryDesigner\_Test"
    ''' <summary>
    ''' Folder used by the TablesToXML overload that takes no path. It starts as FilePath but is a
    ''' shared field rather than a constant, so a change at run time affects all later calls.
    ''' </summary>
    Public Shared DefaultPath As String = FilePath

#Region "Output html"
    ''' <summary>
    ''' Puts one table in HTML format to the file Export.html in the application directory
    ''' </summary>
    ''' <param name="itTable">the table which should be put into the file</param>
    ''' <param name="iHeaderText">Text to be set below the table (e.g. Lesezugriff auf Tabelle  /BI0/ADBF2D5KOIADBF15W)</param>
    ''' <returns>path where the Table will be stored. The user must browse to the file and hit the 'Refresh' button to display the table</returns>
    ''' <remarks>Nur als HTML-Formatierung mit Tabellenbreitsetzung funktionierte gecheckt
    '''    weiterentwickeln ob das im Class-Test was gebracht hat
    '''    keinen Erfolg gehabt habe ich mit: 'Center' vor die Tablle geschrieben, Rahmen aussen herum mit 'Table ...'
    '''    </remarks>
    Public Shared Function Table2HTML(ByVal itTable As CollectionBase, Optional ByVal iHeaderText As String = "") As String
        ' With a null table nothing is written and the function ends without a Return, so the
        ' caller gets Nothing.
        If Not itTable Is Nothing Then
            ' The file always goes to Export.html in the application base directory, and
            ' File.CreateText overwrites any earlier export there.
            Dim cPath As String = Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Export.html")
            Dim sw As StreamWriter = File.CreateText(cPath)

            ' The Try/Finally closes the writer even when reflection on a row throws, so the file
            ' handle is not left open.
            Try
                sw.WriteLine(Table2HTML_GetHeader())
                sw.WriteLine(Table2HTML_int(itTable))
                sw.WriteLine("<br><br>")
                sw.WriteLine(Table2HTML_GetFooter(iHeaderText))
            Finally
                sw.Close()
            End Try
            ' Each single quote in the path is replaced by a backslash followed by a double quote
            ' before the path is returned.
            Return Replace(cPath, "'", "\""")
        End If
    End Function

    ''' <summary>
    ''' Writes every list value of the hashtable into one page, each table preceded by its key as a
    ''' label. Hashtable order is not defined, so the tables may appear in any order.
    ''' </summary>
    Public Shared Function Table2HTML(ByVal iTables As Hashtable, Optional ByVal iHeaderText As String = "") As String
        If Not iTables Is Nothing Then
            ' Unlike the single-table overload, this output goes to a bw subfolder of the temp
            ' path.
            Dim cPath As String = Path.Combine(Path.GetTempPath(), "bw")

            cPath = Path.Combine(cPath, "Export.html")

            Dim cStreamWriter As StreamWriter
            cStreamWriter = File.CreateText(cPath)

            Try
                cStreamWriter.WriteLine(Table2HTML_GetHeader())

                Dim de As DictionaryEntry
                Dim itTable As CollectionBase, cTableName As String
                For Each de In iTables
                    ' Entries whose value is not an IList are skipped silently.
                    If TypeOf de.Value Is IList Then
                        itTable = CType(de.Value, CollectionBase)
                        cTableName = de.Key.ToString()
                        ' Passing the key as a name makes Table2HTML_int print a label and, for an
                        ' empty table, only an "is empty." note.
                        cStreamWriter.WriteLine(Table2HTML_int(itTable, cTableName))
                    End If
                Next

                cStreamWriter.WriteLine(Table2HTML_GetFooter(iHeaderText))
            Finally
                cStreamWriter.Close()
            End Try
            Return Replace(cPath, "'", "\""")
        End If
    End Function

    ''' <summary>
    ''' Copies the entries of any collection into a Hashtable and reuses the Hashtable overload.
    ''' Every item must be a DictionaryEntry, and a repeated key makes Hashtable.Add throw.
    ''' </summary>
    Public Shared Function Table2HTML(ByVal iCollection As ICollection, Optional ByVal iHeaderText As String = "") As String
        Dim cTables As New Hashtable()

        Dim de As DictionaryEntry

        For Each de In iCollection
            cTables.Add(de.Key, de.Value)
        Next

        ' An empty collection yields "" and no file, because the Hashtable overload is called only
        ' when there is at least one entry.
        Table2HTML = ""

        If cTables.Count > 0 Then
            Table2HTML = Table2HTML(cTables, iHeaderText)
        End If
    End Function

    ''' <summary>
    ''' Writes the HTML head with the CSS classes that Table2HTML_int uses: lightrow and darkrow for
    ''' alternate rows, and description for table labels. The BODY and font tags opened here are
    ''' closed by Table2HTML_GetFooter, so the two must be written as a pair around the tables.
    ''' </summary>
    Private Shared Function Table2HTML_GetHeader() As String
        Return "<HTML>" & vbCrLf & _
               "<HEAD>" & vbCrLf & _
               "<STYLE TYPE=""Text/css"">" & vbCrLf & _
               "<!--" & vbCrLf & _
               "body {font-family:tahoma,helvetica,sans-serif; font-size:70%; color:#333333; background-color:#FFFFFF}" & vbCrLf & _
               "td {font-size:70%; white-space:nowrap; vertical-align:top;" & vbCrLf & _
               "    padding-top:2px; padding-bottom:2px; padding-right:4px; padding-left:4px}" & vbCrLf & _
               "th {font-size:70%; color:#FFFFFF;" & vbCrLf & _
               "    padding-top:3px; padding-bottom:3px; padding-right:4px; padding-left:4px;" & vbCrLf & _
               "    font-weight:bold; text-align:middle; background-color:#336699;" & vbCrLf & _
               "    Border-right: #FFFFFF 1px solid}" & vbCrLf & _
               ".darkrow {color:#333333; background-color:#C8E3FF}" & vbCrLf & _
               ".lightrow {color:#333333; background-color:#E3F1FF}" & vbCrLf & _
               ".title {color:#336699; font-size:180%; white-space:nowrap}" & vbCrLf & _
               ".description {color:#336699; font-size:120%; font-weight:bold}" & vbCrLf & _
               "-->" & vbCrLf & _
               "</STYLE>" & _
               "</HEAD>" & vbCrLf & _
               "<BODY><font size='1' face='Verdana'>" & vbCrLf
    End Function

    Private Shared Function Table2HTML_GetFooter(ByVal iHeaderText As String) As String
        ' Time stamp of the export in day.month.year hour:minute.second form, printed below the
        ' caller's text.
        Dim cNowStr As String = Format(Now, "dd.MM.yyyy HH:mm.ss")
        Dim cFooterText As String = iHeaderText + "<br>" + cNowStr & vbCrLf

        Return cFooterText & _
                "</font></BODY>" & vbCrLf & _
                "</HTML>" & vbCrLf
    End Function

    ''' <summary>
    ''' Builds one HTML table whose columns are the public properties of the row objects, found by
    ''' reflection, with one TR per item. The header comes from the first item's properties only,
    ''' while each row prints its own item's properties, so all items should share one type for the
    ''' columns to line up.
    ''' </summary>
    Private Shared Function Table2HTML_int(ByVal itTable As CollectionBase, Optional ByVal iTableName As String = Nothing) As String
        Dim iRow As Integer
        Dim cMainStr As String = ""             'wird ausgegeben
        Dim cRowValue As String = ""            'momentan übertragenes Feld

        Dim cMainHead As String = ""

        ' Label
        If iTableName <> Nothing Then
            ' VB compares a string with Nothing as it would with "", so both a null and an empty
            ' name skip the label.
            cMainStr = "<span class=description>" + iTableName
            ' An empty named table returns only the label with "is empty." and no TABLE element.
            ' An unnamed empty table still gets an empty TABLE.
            If itTable.Count = 0 Then
                cMainStr += " is empty.</span></p>"
                Return cMainStr
            Else
                cMainStr += "</span>"
            End If
        End If

        ' Table + Header
        cMainStr += "<TABLE cellspacing=0 border=1 bordercolor='#FFFFFF' style='border-collapse: collapse'>" & vbCrLf
        ' The header row is started here and completed inside the loop below from the first item's
        ' property names.
        cMainHead = "<TR><TH nowrap>"

        ' Body
        Dim cTableBody As String = ""
        Dim cStructure As Object
        ' iRow starts at 0, and VB's Mod keeps the sign, so (0 - 1) Mod 2 is -1 and the first row
        ' gets darkrow. iRow 1 gives 0 and lightrow, and the classes then alternate.
        For Each cStructure In itTable

            ' jede zweite Zeile einfärben
            cTableBody = cTableBody & "<TR" & IIf(((iRow - 1) Mod 2) = 0, " class=lightrow", " class=darkrow").ToString() & ">"

            Dim cPropertyInfo As System.Reflection.PropertyInfo

            For Each cPropertyInfo In cStructure.GetType().GetProperties()
                ' Property names are collected for the header only while the first item is
                ' processed.
                If (iRow = 0) Then
                    cMainHead = cMainHead + cPropertyInfo.Name + "</TH><TH nowrap>"
                End If

                Dim cValue As Object

                cValue = cPropertyInfo.GetValue(cStructure, Nothing)
                If Not cValue Is Nothing Then
                    cRowValue = cValue.ToString
                    ' Line breaks inside a value become <br>, so a multi-line value stays inside
                    ' one cell.
                    cRowValue = cRowValue.Replace(vbCrLf, "<br>")
                Else
                    cRowValue = Nothing
                End If

                ' Trim(Nothing) is "", and VB treats "" as equal to Nothing, so null, empty and
                ' blank values all become &nbsp;.
                cTableBody = cTableBody & "<TD nowrap>" & IIf(Trim(cRowValue) = Nothing, "&nbsp;", cRowValue).ToString() & "</TD>"

            Next

            cTableBody = cTableBody & "</TR>" + vbCrLf
            ' iRow counts the rows written. It also decides the header fix-up below, since it
            ' stays 0 when the list is empty.
            iRow = iRow + 1
        Next

        ' Cuts the trailing "</TH><TH nowrap>" (5 + 11 = 16 characters) left by the header loop
        ' and closes the row instead. For example, "<TR><TH nowrap>A</TH><TH nowrap>" becomes
        ' "<TR><TH nowrap>A</TH></TR>". With no rows there are no names, so there is no header row.
        If iRow > 0 Then
            cMainHead = Left(cMainHead, Len(cMainHead) - 16) & "</TH></TR>" & vbCrLf
        Else
            cMainHead = ""
        End If

        cMainStr += cMainHead
        ' The header goes in front of the body only now, because its cells were known only after
        ' the first row had been processed.
        cMainStr = cMainStr + cTableBody + vbCrLf & "</TABLE>" & "<br><br>"

        Return cMainStr
    End Function

#End Region

    ''' <summary>
    ''' For each table in the hashtable, finds the row type from the table's class name and writes
    ''' the table with TableOutput. Tables whose class GetStructureType does not know are skipped.
    ''' Every value must be a CollectionBase, or the CType throws.
    ''' </summary>
    Public Shared Sub TablesOutput(ByVal iTables As Hashtable)

        ' structure type neu, wenn anders als vorher
        Dim de As DictionaryEntry
        Dim cTable As CollectionBase
        Dim cStructureType As Type = Nothing

        For Each de In iTables
            cTable = CType(de.Value, CollectionBase)

            ' structure type neu, wenn anders als vorher
            cStructureType = GetStructureType(cTable)

            If Not cStructureType Is Nothing Then
                TableOutput(cTable, cStructureType)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same as the Hashtable overload, except that the SortedList enumerates its tables in key
    ''' order.
    ''' </summary>
    Public Shared Sub TablesOutput(ByVal iTables As SortedList)

        ' structure type neu, wenn anders als vorher
        Dim de As DictionaryEntry
        Dim cTable As CollectionBase
        Dim cStructureType As Type = Nothing

        For Each de In iTables
            cTable = CType(de.Value, CollectionBase)

            ' structure type neu, wenn anders als vorher
            cStructureType = GetStructureType(cTable)

            If Not cStructureType Is Nothing Then
                TableOutput(cTable, cStructureType)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Maps a table's class name to the row type of its items by exact name. For example, a class
    ''' named RSZ_X_VARTable gives the type RSZ_X_VAR. An unknown name returns Nothing.
    ''' </summary>
    Public Shared Function GetStructureType( _
        ByVal itTable As CollectionBase _
        ) As Type

        GetStructureType = Nothing

        Select Case itTable.GetType().Name
            Case "RSZ_X_ELTDIRTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTDIR)
            Case "RSZ_X_ELTPROPTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPROP)
            Case "RSZ_X_ELTPRIOTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPRIO)
            Case "RSZ_X_ELTATTRTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTATTR)
            Case "RSZ_X_ELTXREFTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTXREF)
            Case "RSZ_X_COMPDIRTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_COMPDIR)
            Case "RSZ_X_COMPICTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_COMPIC)
            Case "RSZ_X_SELECTTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_SELECT)
            Case "RSZ_X_RANGETable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_RANGE)
            Case "RSZ_X_CALCTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_CALC)
            Case "RSZ_X_VARTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_VAR)
            Case "RSZ_X_CELTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_CEL)
            Case "RSZ_X_UID_SERVERTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_UID_SERVER)
            Case "RSZ_X_ELTTXT_UITable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTTXT_UI)
            Case "RSZ_X_ELTPRIO_2Table"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPRIO_2)
            Case "RSZ_X_HIER_INFOTable"
                GetStructureType = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_HIER_INFO)
            Case Else
                ' Debugger.Break pauses only when a debugger is attached. In a normal run this
                ' case simply leaves Nothing as the result.
                If System.Diagnostics.Debugger.IsAttached Then
                    System.Diagnostics.Debugger.Break()
                End If
        End Select

    End Function

    ''' <summary>
    ''' Passes Nothing as the writer, so the three-argument overload creates its own StringWriter
    ''' for the output.
    ''' </summary>
    Public Shared Sub TableOutput( _
        ByVal itTable As CollectionBase, ByVal iStructureType As Type _
        )
        TableOutput(itTable, Nothing, iStructureType)
    End Sub

    ''' <summary>
    ''' Writes a fixed-width text listing: the table's ToString, then a line of property names, then
    ''' one line per item. Each column is exactly one character wider than its property name, and
    ''' longer values are cut to fit. cTextWriter is ByRef, so a caller that passes a variable
    ''' holding Nothing gets back the new StringWriter with the text.
    ''' </summary>
    Public Shared Sub TableOutput( _
        ByVal itTable As CollectionBase, ByRef cTextWriter As StringWriter, ByVal iStructureType As Type _
        )
        ' Activator.CreateInstance needs a public parameterless constructor on iStructureType.
        Dim cStructure As Object = Activator.CreateInstance(iStructureType)

        Dim cProperties() As System.Reflection.PropertyInfo = iStructureType.GetProperties()

        If System.Diagnostics.Debugger.IsAttached Then
            System.Diagnostics.Debugger.Break()
        End If

        If cTextWriter Is Nothing Then
            cTextWriter = New StringWriter
        End If

        ' A null table still yields a writer holding a "Table is Nothing!" line followed by an
        ' empty line.
        If itTable Is Nothing Then
            cTextWriter.WriteLine("Table is Nothing!")
            GoTo Label_End
        End If

        ' Compute max. lengths
        Dim cPropertyInfo As System.Reflection.PropertyInfo
        Dim cValue As Object
        Dim cValueString As String
        Dim cPadding As Integer
        Dim i As Integer
        Dim iTrimming As Integer
        Dim iIndex As Integer

        ' Output: Header
        cTextWriter.WriteLine(itTable.ToString())

        For Each cPropertyInfo In cProperties
            ' Width rule example: the property ELTUID (6 letters) gets 7 columns, the name plus
            ' one space.
            cPadding = cPropertyInfo.Name.Length + 1
            cTextWriter.Write(cPropertyInfo.Name.ToString.PadRight(cPadding))
        Next cPropertyInfo

        ' Output: Entries
        For i = 0 To itTable.Count - 1
            ' Items are read by position through IList, so no typed indexer of the subclass is
            ' needed.
            cStructure = DirectCast(itTable, IList)(i)
            cTextWriter.WriteLine("")
            iIndex = 0

            For Each cPropertyInfo In cProperties
                cPadding = cPropertyInfo.Name.Length + 1

                cValue = cPropertyInfo.GetValue(cStructure, Nothing)
                If Not cValue Is Nothing Then
                    cValueString = cValue.ToString

                    ' iTrimming is at most the column width, so a value never overflows its
                    ' column. A value that fills the width exactly leaves no space before the next
                    ' column.
                    iTrimming = Math.Min(cPadding, cValueString.Length)

                    ' Replacing the two-character CRLF with the two characters "//" keeps the
                    ' length used for iTrimming valid and keeps each item on one output line.
                    cValueString = cValueString.Replace(vbCrLf, "//")

                    ' Numeric fields are right-aligned, 
                    ' string fields are left-aligned
                    If cPropertyInfo.PropertyType.Name <> "String" Then
                        ' Non-string values keep their last characters: with width 5, the number
                        ' 1234567 prints as 34567. A String keeps its first characters, so ABCDEFG
                        ' prints as ABCDE.
                        cValueString = cValueString.Substring(Math.Max(0, cValueString.Length - iTrimming))
                    Else
                        cValueString = cValueString.Substring(0, iTrimming)
                    End If

                    cTextWriter.Write(cValueString.PadRight(cPadding))
                Else
                    ' A null value prints as blanks of the full column width, so later columns
                    ' stay aligned.
                    cTextWriter.Write("".PadRight(cPadding))
                End If

                iIndex = iIndex + 1

            Next cPropertyInfo

        Next i

Label_End:
        ' Ends the last item line, or the header line for an empty table. The null-table case also
        ' jumps here.
        cTextWriter.WriteLine("")

    End Sub

    ''' <summary>
    ''' Returns an Hashtable, which allows the access to the original object having 'iColumnName' = Entry of the Hashtable
    ''' </summary>
    ''' <param name="iColumnName">Column to be indexed</param>
    ''' <param name="itTable">Table, items of which will be hashed</param>
    ''' <param name="iStructureType">.NET Type of the structure which is used in itTable</param>
    Public Shared Function CreateHashIndex( _
        ByVal iColumnName As String, ByVal itTable As CollectionBase, ByVal iStructureType As System.Type) _
    As Hashtable
        Dim cStructure As Object = Activator.CreateInstance(iStructureType)

        Dim cProperties() As System.Reflection.PropertyInfo = iStructureType.GetProperties()

        If System.Diagnostics.Debugger.IsAttached Then
            System.Diagnostics.Debugger.Break()
        End If

        ' Find column index
        Dim cPropertyInfo As System.Reflection.PropertyInfo
        Dim iColumnIndex As Integer
        Dim bFound As Boolean
        ' Finds the column's position in GetProperties order. The index overload calls
        ' GetProperties on the same type, so the position refers to the same property.
        For Each cPropertyInfo In cProperties
            If cPropertyInfo.Name = iColumnName Then
                bFound = True
                Exit For
            End If
            iColumnIndex = iColumnIndex + 1
        Next

        ' An unknown column name throws a plain Exception, after breaking into an attached
        ' debugger.
        If bFound Then
            CreateHashIndex = CreateHashIndex(iColumnIndex, itTable, iStructureType)
        Else
            If System.Diagnostics.Debugger.IsAttached Then
                System.Diagnostics.Debugger.Break()
            End If
            Throw New System.Exception("Column not found!")
        End If

    End Function

    ''' <summary>
    ''' Maps each item's value in the column at iColumnIndex to the item itself. Items whose value
    ''' is Nothing are left out. Two items with equal values make Hashtable.Add throw, so the column
    ''' must be unique among non-null values. An index outside the property array throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function CreateHashIndex( _
        ByVal iColumnIndex As Integer, ByVal itTable As CollectionBase, ByVal iStructureType As System.Type) _
    As Hashtable
        ' The capacity is set to the row count, since at most one entry per row is added.
        Dim cItems As New Hashtable(itTable.Count)
        Dim cStructure As Object = Activator.CreateInstance(iStructureType)

        Dim cProperties() As System.Reflection.PropertyInfo = iStructureType.GetProperties()

        If System.Diagnostics.Debugger.IsAttached Then
            System.Diagnostics.Debugger.Break()
        End If

        Dim cValue As Object
        For Each cStructure In itTable
            cValue = cProperties(iColumnIndex).GetValue(cStructure, Nothing)
            If Not cValue Is Nothing Then
                cItems.Add(cValue, cStructure)
            End If
        Next

        Return cItems

    End Function

#Region "XML"

    ''' <summary>
    ''' Converts a Table from File (TXT or XML) to the Collection Format
    ''' </summary>
    ''' <param name="iFileIsXML">True => File is XML, Structures will be filled using a DataSet, false => File is .txt-format, structures will be filled manually</param>
    ''' <param name="iFileName">File Name without Path-Info</param>
    ''' <param name="iAbapStructureName">Used to look up Structures in the DataSet. In case of .txt-files not needed.</param>
    ''' <param name="cTable">Table of BEx DataObjects</param>
    ''' <param name="iStructureType">.NET-Table (not DataSet)</param>
    ''' <remarks>Calls TableFromXML or TableFromTXT</remarks>
    Public Shared Sub TableFromFile(ByVal iFileIsXML As Boolean, ByVal iPath As String, ByVal iFileName As String, ByVal iAbapStructureName As String, ByVal cTable As BExTable, ByVal iStructureType As System.Type)
        ' XML files are read through a DataSet and need the structure name to find their table.
        ' Text files carry their own column names, so iAbapStructureName is ignored in that
        ' branch.
        If iFileIsXML Then
            TableFromXML(iPath, iFileName, iAbapStructureName, cTable, iStructureType)
        Else
            TableFromTXT(iPath, iFileName, cTable, iStructureType)
        End If
    End Sub

    Public Shared Sub TableFromXML( _
        ByVal iFileName As String, _
        ByVal iAbapStructureName As String, _
        ByVal cTable As System.Collections.CollectionBase, _
        ByVal iStructureType As System.Type _
    )
        ' Reads from the fixed FilePath folder.
        TableFromXML(FilePath, iFileName, iAbapStructureName, cTable, iStructureType)
    End Sub

    ''' <summary>
    ''' Reads an XML file into a DataSet and appends one new item of iStructureType per row of the
    ''' table named iAbapStructureName. cTable is not cleared first, so the rows follow any existing
    ''' items. The DataSet must contain a table of that name, which is the name TableToXML gives it.
    ''' </summary>
    Public Shared Sub TableFromXML( _
        ByVal iPath As String, _
        ByVal iFileName As String, _
        ByVal iAbapStructureName As String, _
        ByVal cTable As System.Collections.CollectionBase, _
        ByVal iStructureType As System.Type _
    )
        Dim cDS As New System.Data.DataSet("Table")
        Dim cDT As DataTable
        Dim cDR As DataRow
        Dim cDC As DataColumn

        Dim cStructure As Object = Activator.CreateInstance(iStructureType)

        Dim cProperties() As System.Reflection.PropertyInfo = iStructureType.GetProperties()

        If System.Diagnostics.Debugger.IsAttached Then
            System.Diagnostics.Debugger.Break()
        End If

        Dim iIndex As Integer
        Dim aIndexLookupSDT() As Integer  ' Lookup-Table for Move ABAP => Structure
        Dim iIndexProp As Integer

        Dim cPath As String = Path.Combine(iPath, iFileName)
        ' If the given name does not exist, its extension is replaced or added. For example, a
        ' missing ELTDIR or ELTDIR.txt is then read as ELTDIR.xml.
        If Not File.Exists(cPath) Then
            cPath = Path.ChangeExtension(cPath, ".xml")
        End If

        cDS.ReadXml(cPath)
        cDT = cDS.Tables(iAbapStructureName)

        ' Lookup-Table for Move ABAP => Structure (computed below within the loop)
        ReDim aIndexLookupSDT(cDT.Columns.Count)
        ' aIndexLookupSDT(i) holds the property index for DataTable column i, or -1 if no property
        ' has exactly that name. Columns marked -1 are ignored for every row. The array is built
        ' once, so rows need no name searches.
        For iIndex = 0 To cDT.Columns.Count - 1
            cDC = cDT.Columns(iIndex)
            aIndexLookupSDT(iIndex) = -1
            For iIndexProp = 0 To cProperties.Length - 1
                If cProperties(iIndexProp).Name = cDC.ColumnName Then
                    aIndexLookupSDT(iIndex) = iIndexProp
                    Exit For
                End If
            Next iIndexProp

        Next iIndex

        For Each cDR In cDT.Rows
            ' A fresh instance is created per row, so properties without a matching column keep
            ' their defaults.
            cStructure = Activator.CreateInstance(iStructureType)
            For iIndex = 0 To cDT.Columns.Count - 1
                ' A missing element (DBNull) leaves the property's default. A file without a
                ' schema holds text only, so each value is converted to the property's type.
                If aIndexLookupSDT(iIndex) >= 0 And Not IsDBNull(cDR(iIndex)) Then
                    cProperties(aIndexLookupSDT(iIndex)).SetValue(cStructure, Convert.ChangeType(cDR(iIndex), cProperties(aIndexLookupSDT(iIndex)).PropertyType), Nothing)
                End If
            Next iIndex
            ' CollectionBase implements IList.Add explicitly, so the cast is needed to add an
            ' untyped object.
            DirectCast(cTable, IList).Add(cStructure)
        Next cDR

    End Sub

    ''' <summary>
    ''' Creates an empty table from a name given with or without the Table suffix. For example,
    ''' RSZ_X_CEL and RSZ_X_CELTable both give a new RSZ_X_CELTable. Unknown names return Nothing.
    ''' Unlike GetStructureType, there is no case for ELTTXT_UI, ELTPRIO_2 or HIER_INFO, so those
    ''' names also return Nothing here.
    ''' </summary>
    Public Shared Function TableCreate(ByVal iName As String) As CollectionBase
        Dim cName As String

        ' normalize tabname
        If iName.EndsWith("Table") Then
            cName = iName
        Else
            cName = iName + "Table"
        End If

        Select Case cName
            Case "RSZ_X_ELTDIRTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_ELTDIRTable
            Case "RSZ_X_ELTPROPTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPROPTable
            Case "RSZ_X_ELTPRIOTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPRIOTable
            Case "RSZ_X_ELTATTRTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_ELTATTRTable
            Case "RSZ_X_ELTXREFTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_ELTXREFTable
            Case "RSZ_X_COMPDIRTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_COMPDIRTable
            Case "RSZ_X_COMPICTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_COMPICTable
            Case "RSZ_X_SELECTTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_SELECTTable
            Case "RSZ_X_RANGETable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_RANGETable
            Case "RSZ_X_CALCTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_CALCTable
            Case "RSZ_X_VARTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_VARTable
            Case "RSZ_X_CELTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_CELTable
            Case "RSZ_X_UID_SERVERTable"
                Return New com.sap.bi.et.Communication.RZX0.RSZ_X_UID_SERVERTable
            Case Else
                If System.Diagnostics.Debugger.IsAttached Then
                    System.Diagnostics.Debugger.Break()
                End If
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Writes to the fixed FilePath folder.
    ''' </summary>
    Public Shared Sub TableToXML( _
     ByVal iFileName As String, _
     ByVal iAbapStructureName As String, _
     ByVal iTable As BExTable _
    )
        TableToXML(FilePath, iFileName, iAbapStructureName, iTable)
    End Sub

    ''' <summary>
    ''' Writes one table as XML. The first DataTable of the table's own DataSet is copied, renamed
    ''' to iAbapStructureName and given an empty namespace, then written inside a new DataSet named
    ''' Table. That table name is what TableFromXML later looks up.
    ''' </summary>
    Public Shared Sub TableToXML( _
        ByVal iPath As String, _
        ByVal iFileName As String, _
        ByVal iAbapStructureName As String, _
        ByVal iTable As BExTable _
        )

        Dim cDS As New System.Data.DataSet("Table")
        Dim cDT As DataTable
        Dim cPath As String = Path.Combine(iPath, iFileName)
        ' An extension is added only when the name has none, so a name such as data.txt is written
        ' as given.
        If Path.GetExtension(cPath) = String.Empty Then
            cPath = Path.ChangeExtension(cPath, ".xml")
        End If

        '' get DataSet
        cDT = iTable.ToDataSet().Tables(0).Copy()

        ' The copy is needed because a DataTable can belong to only one DataSet at a time, and
        ' Tables.Add would throw for a table still held by its source DataSet.
        cDT.Namespace = String.Empty
        cDT.TableName = iAbapStructureName

        '' write out DataSet
        cDS.Tables.Add(cDT)
        ' Deleting first makes the new file replace an earlier one completely.
        If File.Exists(cPath) Then
            File.Delete(cPath)
        End If
        cDS.WriteXml(cPath)

    End Sub

    ''' <summary>
    ''' Uses DefaultPath rather than FilePath, so this overload follows any run-time change to
    ''' DefaultPath.
    ''' </summary>
    Public Shared Sub TablesToXML( _
        ByVal iFileName As String, _
        ByVal iTables As Hashtable _
        )
        TablesToXML(DefaultPath, iFileName, iTables)
    End Sub

    ''' <summary>
    ''' Writes all tables of the hashtable into one XML file through one DataSet named Tables. Each
    ''' table is first put in order by a key column chosen by its class. Entries are visited in
    ''' Hashtable order, which is not defined. Every value must be a BExTable.
    ''' </summary>
    Public Shared Sub TablesToXML( _
    ByVal iPath As String, _
    ByVal iFileName As String, _
    ByVal iTables As Hashtable _
    )

        Dim cDS As New System.Data.DataSet("Tables")
        Dim cPath As String = Path.Combine(iPath, iFileName)
        If Path.GetExtension(cPath) = String.Empty Then
            cPath = Path.ChangeExtension(cPath, ".xml")
        End If

        '' get DataSet
        Dim de As DictionaryEntry
        Dim cTable As BExTable
        Dim enumTables As IDictionaryEnumerator
        enumTables = iTables.GetEnumerator()

        While enumTables.MoveNext
            de = CType(enumTables.Current, DictionaryEntry)
            ' The sort key depends on the table's class. Any class not named below is sorted by
            ' ELTUID, ascending ("A").
            cTable = CType(de.Value, BExTable)

            ' sort table
            If TypeOf cTable Is RSZ_X_UID_SERVERTable Then
                cTable.SortBy("VIRTUAL", "A")
            ElseIf TypeOf cTable Is RSZ_X_VARTable Then
                cTable.SortBy("VARUNIID", "A")
            ElseIf TypeOf cTable Is RSZ_X_ELTXREFTable Then
                Dim cTableRSZ_X_ELTXREFTable As RSZ_X_ELTXREFTable
                cTableRSZ_X_ELTXREFTable = CType(cTable, RSZ_X_ELTXREFTable)

                ' An ELTXREF table stored under the WhereUsed key is set to Nothing, so it is left
                ' out of the file.
                If de.Key.ToString = QDeTableNameHelper.WhereUsed.ToString Then
                    cTable = Nothing
                Else
                    cTable.SortBy("SELTUID", "A")
                End If

            ElseIf TypeOf cTable Is RSZ_X_COMPDIRTable Or TypeOf cTable Is RSZ_X_COMPICTable Then
                cTable.SortBy("COMPUID", "A")

            ElseIf TypeOf cTable Is RSZ_X_RANGETable Then
                ' Range rows are ordered in a SortedList by the text key ELTUID & IOBJNM & ENUM.
                ' Two rows with the same combined key make SortedList.Add throw.
                Dim cSorted As New SortedList
                Dim cTableRSZ_X_RANGETable As RSZ_X_RANGETable
                Dim cRSZ_X_RANGE As RSZ_X_RANGE

                cTableRSZ_X_RANGETable = CType(cTable, RSZ_X_RANGETable)

                For Each cRSZ_X_RANGE In cTableRSZ_X_RANGETable
                    cSorted.Add(cRSZ_X_RANGE.ELTUID & cRSZ_X_RANGE.IOBJNM & cRSZ_X_RANGE.ENUM, cRSZ_X_RANGE)
                Next

                ' The table is emptied and refilled in sorted order, so the caller's own table
                ' object is reordered.
                cTableRSZ_X_RANGETable.Clear()

                Dim cRanges As IDictionaryEnumerator = cSorted.GetEnumerator
                While cRanges.MoveNext()
                    Dim cRange As DictionaryEntry = CType(cRanges.Current, DictionaryEntry)
                    cTableRSZ_X_RANGETable.Add(DirectCast(cRange.Value, RSZ_X_RANGE))
                End While

            Else
                cTable.SortBy("ELTUID", "A")
            End If

            '' add DataSet
            If Not cTable Is Nothing Then
                ' The same DataSet is passed into each ToDataSet call, and the returned one is
                ' kept and written below.
                cDS = cTable.ToDataSet(cDS)
            End If
        End While

        '' write out DataSet
        If File.Exists(cPath) Then
            ' The existing file is removed so that WriteXml creates it anew.
            File.Delete(cPath)
        End If
        cDS.WriteXml(cPath)

    End Sub

#End Region

#Region "TXT"

    ''' <summary>
    ''' Returns the text before the first separator and, through ByRef, leaves the rest in cLine.
    ''' For example, "A&lt;tab&gt;B&lt;tab&gt;C" returns A and leaves "B&lt;tab&gt;C". When no
    ''' separator is left, the whole line is returned and cLine stays unchanged, so further calls
    ''' return the same last token again.
    ''' </summary>
    Private Shared Function TokenGet( _
        ByRef cLine As String _
    ) As String
        Dim cToksResult() As String
        ReDim cToksResult(1)

        cToksResult = cLine.Split(mcSeparator, 2)

        If cToksResult.Length > 1 Then
            cLine = cToksResult(1)
        End If

        Return cToksResult(0)
    End Function

    ''' <summary>
    ''' Field separators for the text format: tab, a character given by its code, and a question
    ''' mark. TableFromTXT splits the header, the column-name line and the values with them.
    ''' </summary>
    Private Shared mcSeparator() As Char = {ControlChars.Tab, ChrW(&H900), "?"c}

    Public Shared Sub TableFromTXT( _
        ByVal iPath As String, ByVal iFileName As String, ByVal ctTable As CollectionBase, ByVal iStructureType As Type _
    )
        Dim iIndex As Integer
        Dim cLineHead As String                    ' buffers file contents

        Dim iFields As Integer                  ' Anzahl Spalten
        Dim cToks() As String                   ' buffer for tokenized vals and props of line
        Dim cVal As String                      ' value buffer for the story
        Dim aIndexLookupSDT() As Integer        ' Lookup-Table for Move ABAP => Structure
        Dim iIndexProp As Integer               '
        Dim cPath As String

        cPath = Path.Combine(iPath, iFileName)
        ' A missing name is tried again with .txt as its extension, so VAR becomes VAR.txt.
        If Not File.Exists(cPath) Then
            cPath = Path.ChangeExtension(cPath, ".txt")
        End If

        If File.Exists(cPath) Then

            Dim cSR As StreamReader = File.OpenText(cPath)

            cLineHead = cSR.ReadLine()               ' Header 1 line to get the structure (ltSTST)

            cSR.ReadLine()
            cSR.ReadLine()

            Dim cLine As String = cSR.ReadLine()    ' Jump to 4. line for getting the fields (aST)

            cToks = cLineHead.Split(mcSeparator)
            ' iFields is set only when the header starts with this marker, taken from the fifth
            ' token through Val. For example, tokens marker, x, y, z, 12 give 12 fields. Without
            ' the marker, iFields stays 0, no fields are mapped, and each data line adds an item
            ' holding only default values.
            If cToks(0) = "=*-*-*-*=" Then
                ' Zeitpunkt ist der = das letzte, dann puffern und struktur und Zahl aufzaehlen
                Dim cLength As String, cBlanks As String, cFields As String, iFixLength As Integer
                cLength = cToks(1)
                cBlanks = cToks(2)
                iFixLength = Val(cToks(3))
                iFields = Val(cToks(4))
            End If

            ' Existing items are removed before reading, unlike TableFromXML, which appends.
            ctTable.Clear()

            ' Puffer für eine Struktur, aber diesmal mit Typinfos für die Property-Werte
            Dim cStructure As Object = Activator.CreateInstance(iStructureType)

            ' Liste der Properties der neu gebildeten Structure
            Dim cProperties() As System.Reflection.PropertyInfo = iStructureType.GetProperties()
            Dim cPropertyInfo As System.Reflection.PropertyInfo     ' Property der zu befüllenden Struktur (für setValue)
            Dim cPropertyType As Type       ' Type des Properties

            ' The array gets iFields + 1 slots because VB ReDim takes the upper bound. Only slots
            ' 0 to iFields - 1 are used.
            ReDim aIndexLookupSDT(iFields)  ' Lookup-Table for Move ABAP => Structure
            ' 1. Feldliste aufbereiten

            Dim cToksHead() As String    ' Toks für die Feldliste (4. Zeile im File)
            cToksHead = cLine.Split(mcSeparator)        ' zu füllende Felder
            Dim cColumnName, cChanged As String             ' Feldname und ein Marker für die geänderten Inhalte

            Dim bResult As Boolean

            ' structure loop for lookup
            For iIndex = 0 To iFields - 1
                ' The column-name line must have at least iFields tokens, or this index throws.
                cColumnName = cToksHead(iIndex)     ' ermitteln des Feldnamens
                aIndexLookupSDT(iIndex) = -1        ' Diese Struktur als fehlende markieren

                For iIndexProp = 0 To cProperties.Length - 1
                    If cProperties(iIndexProp).Name = cColumnName Then
                        aIndexLookupSDT(iIndex) = iIndexProp
                        Exit For
                    End If
                Next iIndexProp

            Next iIndex

            ' 2. Alle Zeilen lesen

            Dim cLLine As String = cSR.ReadLine()

            ' Abarbeitung einer Zeile
            Do While Not cLLine Is Nothing
                cStructure = Activator.CreateInstance(iStructureType)

                ' Tokens are consumed left to right with TokenGet, one per field. A row with fewer
                ' tokens than fields repeats its last token for the remaining fields.
                For iIndex = 0 To iFields - 1
                    ' Verteiler für die einzelnen Felder verschiedener Datentypen
                    cVal = TokenGet(cLLine)     ' get next token

                    ' Wenn das feld irgendwie existiert, dann darauf speichern
                    If aIndexLookupSDT(iIndex) >= 0 Then
                        cPropertyInfo = cProperties(aIndexLookupSDT(iIndex))
                        cPropertyType = cPropertyInfo.PropertyType
                        ' Only String and Int32 properties are filled. Strings take the token as
                        ' it is; integers go through CType, which throws for text that is not a
                        ' number, including an empty token. Properties of other types keep their
                        ' default and break into an attached debugger.
                        If cPropertyType Is System.Type.GetType("System.String") Then
                            cPropertyInfo.SetValue(cStructure, cVal, Nothing)
                        ElseIf cPropertyType Is System.Type.GetType("System.Int32") Then
                            cPropertyInfo.SetValue(cStructure, CType(cVal, Integer), Nothing)
                        Else
                            If System.Diagnostics.Debugger.IsAttached Then
                                System.Diagnostics.Debugger.Break()
                            End If
                        End If
                    End If

                Next iIndex

                ' As in TableFromXML, IList.Add is used because CollectionBase implements it
                ' explicitly.
                DirectCast(ctTable, IList).Add(cStructure)

                ' lesen der nächsten Zeile
                cLLine = cSR.ReadLine()
            Loop

            ' delete table, if empty
            If ctTable.Count = 1 Then

                ' A file whose only data row has an empty first property counts as an empty table,
                ' so that single blank row is removed.
                Dim bEmpty As Boolean = True
                For Each cStructure In ctTable
                    If cProperties(0).GetValue(cStructure, Nothing).ToString <> "" Then
                        bEmpty = False
                        Exit For
                    End If
                Next cStructure

                If bEmpty Then
                    ctTable.Clear()
                End If

            End If

            cSR.Close()

        End If

    End Sub

#End Region

#Region "Debug"

    ' Statische Klasse -> also keine Instanzmethode!

    ''' <summary>
    ''' Ausgabe von ClassName::MethodName
    ''' </summary>
    ''' <remarks>wird somit bei 'Private Shared Function TableFromXML' angezeigt: 'BExTableServices::TableFromXML'</remarks>
    Private Shared Function GetMethodFromStack(ByVal iCalls As Integer) As System.Reflection.MethodBase
        ' Frame 0 is this method itself, so iCalls + 1 skips it. An iCalls of 1 gives the caller
        ' of the method that called this one.
        Dim cSt As New System.Diagnostics.StackTrace()
        Return cSt.GetFrame(iCalls + 1).GetMethod()
    End Function

    Private Shared Function DisplayClassAndMethod() As String
        ' Passing 1 skips DisplayClassAndMethod's own frame, so the name shown belongs to its
        ' caller and ends with a space.
        Dim cMethod As System.Reflection.MethodBase = GetMethodFromStack(1)
        Return String.Format("{0}::{1} ", cMethod.ReflectedType.Name, cMethod.Name)
    End Function

    ' used in procedures with 'Conditional ...'
    Private Shared Function CheckCaller( _
        ByVal iClass As Type, Optional ByVal iCheckSubclasses As Boolean = False, Optional ByVal iMethodName As String = "" _
    ) As Boolean
        ' Returns True whatever the arguments, so any check made through it passes.
        Return True
    End Function

#End Region

#Region "Access to properties by MapProperty (lookup the Index and use this)"

#Region "RSZ_X_ELTPRIO"
    ''' <summary>
    ''' Gets or sets the value of the property at position iIndex as string
    ''' </summary>
    Shared mPropertyInfosRSZ_X_ELTPRIO() As Reflection.PropertyInfo = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPRIO).GetProperties()

    ''' <summary>
    ''' Reads or writes a property by its position in GetProperties order, using the array cached
    ''' once in the shared field above. Get calls ToString on the value, so a Nothing value throws.
    ''' Set passes the string unchanged, which SetValue accepts only for String properties.
    ''' </summary>
    Public Shared Property SapStructureItem(ByVal isStructure As RSZ_X_ELTPRIO, ByVal iIndex As Integer) As String
        Get
            Return mPropertyInfosRSZ_X_ELTPRIO(iIndex).GetValue(isStructure, Nothing).ToString
        End Get
        Set(ByVal iValue As String)
            mPropertyInfosRSZ_X_ELTPRIO(iIndex).SetValue(isStructure, iValue, Nothing)
        End Set
    End Property

#End Region

#Region "RSZ_X_ELTPRIO_2"
    ''' <summary>
    ''' Gets or sets the value of the property at position iIndex as string
    ''' </summary>
    Shared mPropertyInfosRSZ_X_ELTPRIO_2() As Reflection.PropertyInfo = GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPRIO_2).GetProperties()

    ''' <summary>
    ''' Same positional access for RSZ_X_ELTPRIO_2, with its own cached property array and the same
    ''' limits on Nothing values and non-String properties.
    ''' </summary>
    Public Shared Property SapStructureItem(ByVal isStructure As RSZ_X_ELTPRIO_2, ByVal iIndex As Integer) As String
        Get
            Return mPropertyInfosRSZ_X_ELTPRIO_2(iIndex).GetValue(isStructure, Nothing).ToString
        End Get
        Set(ByVal iValue As String)
            mPropertyInfosRSZ_X_ELTPRIO_2(iIndex).SetValue(isStructure, iValue, Nothing)
        End Set
    End Property

#End Region

#Region "Class with Sort Overload"

    ''' <summary>
    ''' Each overload casts the table to BExTable and calls its SortBy with the same field name and
    ''' direction.
    ''' </summary>
    Public Shared Sub SortBy( _
        ByVal itTable As RSZ_X_SELECTTable, _
        ByVal iFieldName As String, _
        ByVal iDirection As String)
        DirectCast(itTable, BExTable).SortBy(iFieldName, iDirection)
    End Sub

    Public Shared Sub SortBy( _
        ByVal itTable As RSZ_X_ELTXREFTable, _
        ByVal iFieldName As String, _
        ByVal iDirection As String)
        DirectCast(itTable, BExTable).SortBy(iFieldName, iDirection)
    End Sub

    ''' <summary>
    ''' Same delegation to BExTable.SortBy for RSZ_X_ELTPROPTable.
    ''' </summary>
    Public Shared Sub SortBy( _
    ByVal itTable As RSZ_X_ELTPROPTable, _
    ByVal iFieldName As String, _
    ByVal iDirection As String)
        DirectCast(itTable, BExTable).SortBy(iFieldName, iDirection)
    End Sub

#End Region

#End Region

#End Region

End Class
