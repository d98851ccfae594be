' Collects an inventory of the client installation for one backend system at most once every 7
' days and sends it to that backend over RFC. CheckFrontend reads the last check date for the
' backend from the registry, decides whether a check is due, writes today's date back, and then
' has CheckBI and CheckOperatingSystem append rows to one RSFEC table. RSFEC_DATA_WRITE then sends
' that table through the given connection. CheckBI finds the install directory through the COM
' registration of a ProgID and records one row per expected file via GetFileVersion, while
' GetFileVersionOCX does the same registry lookup for Excel. Every row in one run carries the same
' check date and host name, and all registry reads go through GetRegistryValue.
Imports System.IO
Imports BExCommon.BExCommonTypes


Public Class BExCheckFrontend

    ''' <summary>
    ''' Error markers that are stored in a row's FILEVERSION field in place of a real version.
    ''' </summary>
    Public CHECK_ERROR_FILE_NOT_FOUND As String = "FILE NOT FOUND"
    Public CHECK_ERROR_FILE_NOT_REGISTERED As String = "FILE NOT REGISTERED"

    ''' <summary>
    ''' Two-letter codes for the TYPE field of a check row; file rows use FI and the
    ''' operating-system row uses OS.
    ''' </summary>
    Public CHECK_TYPE_FILE As String = "FI"
    Public CHECK_TYPE_OPERATING_SYSTEM As String = "OS"
    Public CHECK_TYPE_CPU As String = "CP"
    Public CHECK_TYPE_MEMORY As String = "ME"
    Public CHECK_TYPE_DRIVES As String = "DR"

    ''' <summary>
    ''' Display names that CheckOperatingSystem chooses from the platform and version numbers and
    ''' puts into the OS row.
    ''' </summary>
    Public CHECK_OS_WINDOWS_31 As String = "Windows 3.1"
    Public CHECK_OS_WINDOWS_95 As String = "Windows 95"
    Public CHECK_OS_WINDOWS_98 As String = "Windows 98"
    Public CHECK_OS_WINDOWS_NT As String = "Windows NT"
    Public CHECK_OS_WINDOWS_2000 As String = "Windows 2000"
    Public CHECK_OS_WINDOWS_XP As String = "Windows XP"

    ''' <summary>
    ''' Starts the consistency check between client (BEx and BI) and server (BW). The check is performed every 7 days
    ''' </summary>
    ''' <param name="sapConnection">The connection to the backend</param>
    ''' <returns>indicates if a check was performed</returns>
    Public Function CheckFrontend(ByVal sapConnection As BExSAPConnection) As Boolean
        ' Any exception lands in the outer handler, which logs it and returns True. This includes
        ' a malformed stored date that makes Substring or Integer.Parse throw. If the exception
        ' comes before the registry writes, the stored date stays unchanged, so the next call
        ' tries again.
        Try
            Dim lStartTime As Long = DateTime.Now.Ticks

            Dim lRegistryKey As String
            Dim lRegistryValueName As String
            Dim lCheckDate As String

            ' The key includes the backend system name, so each backend keeps its own check date
            ' and its own 7-day cycle.
            lRegistryKey = "Software\\SAP\\BEx\\Frontend\\" & sapConnection.BWSystem
            lRegistryValueName = "CheckDate700"

            ' The LocalMachine value takes priority; the CurrentUser hive is read only when the
            ' machine hive has no value, either because the key or the value is missing.
            lCheckDate = GetRegistryValue(Microsoft.Win32.Registry.LocalMachine, lRegistryKey, lRegistryValueName)
            If lCheckDate Is Nothing Then
                lCheckDate = GetRegistryValue(Microsoft.Win32.Registry.CurrentUser, lRegistryKey, lRegistryValueName)
            End If

            '
            ' all 7 days a check is performed (also per Backend)
            '
            Dim lCurrentDate As DateTime = DateTime.Now
            Dim lDoCheck As Boolean = False
            If lCheckDate Is Nothing Then
                lDoCheck = True
            Else
                ' Expects the yyyyMMdd format that is written below: the year is the first four
                ' characters, the month the next two, and the day the last two.
                Dim lYear As Integer = Integer.Parse(lCheckDate.Substring(0, 4))
                Dim lMonth As Integer = Integer.Parse(lCheckDate.Substring(4, 2))
                Dim lDay As Integer = Integer.Parse(lCheckDate.Substring(lCheckDate.Length - 2))

                ' A check is due when today is more than 7 days after the stored date, or before
                ' it. Example: stored day 3 and today 11 gives 8, so it runs; today 10 gives 7, so
                ' it does not.
                Dim lDaysSinceCheck As Integer = (lCurrentDate.Date - New DateTime(lYear, lMonth, lDay)).Days
                If lDaysSinceCheck > 7 Or lDaysSinceCheck < 0 Then
                    lDoCheck = True
                End If
            End If

            ' A stored 99991231 still parses, gives a negative day count and sets lDoCheck to True
            ' above, so this override must come after that comparison to switch the check off
            ' permanently.
            If lCheckDate = "99991231" Then
                lDoCheck = False
            End If

            If lDoCheck = False Then
                ' Ticks are 100-nanosecond units, so dividing by 1,000,000 logs the elapsed time
                ' in tenths of a second; for example, 25,000,000 ticks prints 25.
                Trace.WriteLine("BExCheckFrontend.CheckFrontend: No Check performed (" & lCheckDate & ") " & ((DateTime.Now.Ticks - lStartTime) / 1000000).ToString)
                Return lDoCheck
            Else
                ' Today's date in the same yyyyMMdd format that is parsed above; it is stored in
                ' the registry and also used as CHECKDATE on every row.
                lCheckDate = lCurrentDate.ToString("yyyyMMdd")
                ' The new date is written before the check runs, so a check that fails still waits
                ' another 7 days. A write failure is swallowed so that it does not stop the check.
                Try
                    ' CreateSubKey makes sure the key exists; the handle it returns is closed and
                    ' the key is reopened with write access.
                    Microsoft.Win32.Registry.CurrentUser.CreateSubKey(lRegistryKey).Close()
                    Dim lRegKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(lRegistryKey, True)
                    lRegKey.SetValue(lRegistryValueName, lCheckDate)
                    lRegKey.Close()
                Catch ex As Exception

                End Try

                Try
                    ' Ordinary users are often not allowed to write to LocalMachine; a Nothing key
                    ' or an exception just skips this hive and leaves the CurrentUser date in
                    ' place.
                    Microsoft.Win32.Registry.LocalMachine.CreateSubKey(lRegistryKey).Close()
                    Dim lRegKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(lRegistryKey, True)
                    If Not lRegKey Is Nothing Then
                        lRegKey.SetValue(lRegistryValueName, lCheckDate)
                        lRegKey.Close()
                    End If
                Catch ex As Exception

                End Try

                '
                ' do consistency check
                ' 
                Dim lrsfecTable As RSFEC.RSFECTable = Nothing
                ' One table collects the rows from both checks, so everything is sent in a single
                ' call.
                lrsfecTable = New RSFEC.RSFECTable
                Dim strMachine As String = System.Net.Dns.GetHostName

                ' The fallback reads the default (unnamed) value of the ComputerName key, because
                ' GetRegistryValue treats an empty value name that way.
                If strMachine Is Nothing Then
                    strMachine = GetRegistryValue(Microsoft.Win32.Registry.LocalMachine, "SYSTEM\\CurrentControlSet\\Control\\ComputerName\\ComputerName", "")
                End If

                ' File rows are added first and the single operating-system row last; both calls
                ' get the same date and host name.
                CheckBI(lrsfecTable, lCheckDate, strMachine)
                CheckOperatingSystem(lrsfecTable, lCheckDate, strMachine)

                RSFEC_DATA_WRITE(sapConnection, lrsfecTable)
                Trace.WriteLine("BExCheckFrontend.CheckFrontend: Check performed " & ((DateTime.Now.Ticks - lStartTime) / 1000000).ToString)
                ' Returns True here, because a check was performed.
                Return lDoCheck
            End If

        Catch ex As Exception
            Trace.WriteLine("BExCheckFrontend.CheckFrontend: Exception: " & ex.ToString)
            ' True reports that a check was attempted even though it failed.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Wraps the RFC call that transfers the collected rows to the backend of the given connection.
    ''' </summary>
    Private Sub RSFEC_DATA_WRITE(ByRef sapConnection As BExSAPConnection, ByRef i_t_data As RSFEC.RSFECTable)
        Dim lRC As Integer = -99

        Dim lRSFECrfc As RSFECrfc = New RSFECrfc()
        lRSFECrfc.SAPConnection = sapConnection
        Try
            ' Only BExRfcException is caught and logged; any other exception propagates to the
            ' handler in CheckFrontend.
            lRSFECrfc.RSFEC_DATA_WRITE(lRC, i_t_data)
        Catch ex As BExRfcException
            Trace.WriteLine("RSFEC_DATA_WRITE: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the file version of a file
    ''' </summary>
    ''' <param name="strFileName">The name of the file,e.g. Excel.exe</param>
    ''' <param name="strFilePath">The path, where the file is located</param>
    ''' <param name="i_t_data">The client check table</param>
    ''' <param name="strCheckDate">The check date</param>
    ''' <param name="strHostName">The name of the client</param>
    ''' <returns>Error</returns>
    Public Function GetFileVersion(ByVal strFileName As String, ByVal strFilePath As String, ByRef i_t_data As RSFEC.RSFECTable, ByVal strCheckDate As String, ByVal strHostName As String) As String
        Dim lResult As String
        '
        ' initializations
        '
        Dim strFileVersion As String
        Dim strFileSize As String
        Dim strFileDate As String

        '
        ' read file attributes/version
        '
        Try
            ' The path is built as directory, backslash and file name; a Nothing directory
            ' concatenates as an empty string.
            strFileVersion = FileVersionInfo.GetVersionInfo(strFilePath & "\" & strFileName).FileVersion
            ' A file without a version resource has a Nothing FileVersion; its byte length is then
            ' reported as the version, so FILEVERSION and FILESIZE hold the same number.
            If strFileVersion Is Nothing Then
                Dim lFileInfo As New FileInfo(strFilePath & "\" & strFileName)
                strFileVersion = lFileInfo.Length.ToString
                strFileSize = lFileInfo.Length.ToString
                strFileDate = lFileInfo.CreationTime.ToString
            Else
                Dim lFileInfo As New FileInfo(strFilePath & "\" & strFileName)
                strFileSize = lFileInfo.Length.ToString
                strFileDate = lFileInfo.CreationTime.ToString
            End If
        Catch e As FileNotFoundException
            strFileVersion = CHECK_ERROR_FILE_NOT_FOUND
        End Try

        '
        ' save information
        '

        Dim lrsfec As New RSFEC.RSFEC
        lrsfec.CHECKDATE = strCheckDate
        lrsfec.HOSTNAME = strHostName
        lrsfec.TYPE = CHECK_TYPE_FILE
        lrsfec.FILENAME = strFileName
        lrsfec.FILEVERSION = strFileVersion
        lrsfec.FILESIZE = strFileSize
        lrsfec.FILEDATE = strFileDate
        lrsfec.FILEPATH = strFilePath

        ' A row is appended in every case that gets this far, found or not, so each listed file
        ' appears in the table.
        i_t_data.Add(lrsfec)

        Return lResult
    End Function

    ''' <summary>
    ''' Returns the file version of a file starting from a ProgrID, e.g. excel.exe, Excel.Application
    ''' </summary>
    ''' <param name="strFileName">The file name, e.g. Excel.exe</param>
    ''' <param name="strProcID">The prog id, e.g. Excel.Application</param>
    ''' <param name="i_t_data">The client check table</param>
    ''' <param name="strCheckDate">The check date</param>
    ''' <param name="strHostName">The name of the client</param>
    ''' <returns>Error</returns>
    Public Function GetFileVersionOCX(ByVal strFileName As String, ByVal strProcID As String, ByRef i_t_data As RSFEC.RSFECTable, ByVal strCheckDate As String, ByVal strHostName As String) As String
        Dim lResult As String
        ' search for CLISD
        Dim strRegistryKeyToFindCLSID As String
        Dim strRegistryValueToFindCLSID As String
        Dim strCLSID As String
        Dim strFilePath As String

        ' The CLSID is read from the default value of ProgID\CLSID, and if that is missing, from
        ' the version-suffixed ProgID.1\CLSID.
        strRegistryKeyToFindCLSID = strProcID & "\\CLSID"
        strRegistryValueToFindCLSID = strProcID & ".1\\CLSID"

        strCLSID = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, strRegistryKeyToFindCLSID, "")
        If strCLSID Is Nothing Then
            strCLSID = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, strRegistryValueToFindCLSID, "")
        End If

        If Not strCLSID Is Nothing Then
            Dim strRegistryValueForInprocServer32 As String
            Dim strRegistryValueForLocalServer32 As String
            strRegistryValueForInprocServer32 = "CLSID\\" & strCLSID & "\\InProcServer32"
            strRegistryValueForLocalServer32 = "CLSID\\" & strCLSID & "\\LocalServer32"

            ' An in-process server takes priority over a local server; in both cases the default
            ' value holds the path of the registered binary.
            strFilePath = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, strRegistryValueForInprocServer32, "")
            If strFilePath Is Nothing Then
                strFilePath = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, strRegistryValueForLocalServer32, "")
            End If
        End If


        ' A missing CLSID or a missing server path produces a NOT REGISTERED row that has only the
        ' date, host, type and file name set.
        If strCLSID Is Nothing Or strFilePath Is Nothing Then
            '
            ' save information
            '
            Dim lrsfec As New RSFEC.RSFEC
            lrsfec.CHECKDATE = strCheckDate
            lrsfec.HOSTNAME = strHostName
            lrsfec.TYPE = CHECK_TYPE_FILE
            lrsfec.FILENAME = strFileName
            lrsfec.FILEVERSION = CHECK_ERROR_FILE_NOT_REGISTERED
            i_t_data.Add(lrsfec)

            lResult = Nothing
        Else
            If Not strFilePath Is Nothing Then
                ' Cuts the path after the last backslash to keep only the directory. For example,
                ' "C:\Office\EXCEL.EXE /automation" becomes "C:\Office". A value without a
                ' backslash is kept whole.
                Dim iPos As Integer = strFilePath.LastIndexOf("\")
                If iPos <> -1 Then
                    strFilePath = strFilePath.Substring(0, iPos)
                End If
                ' The version is read from strFileName inside that directory, not from the file
                ' name stored in the registry.
                GetFileVersion(strFileName, strFilePath, i_t_data, strCheckDate, strHostName)
            End If
        End If

        Return lResult
    End Function


    ''' <summary>
    ''' Does the frontend check of version-relevant files
    ''' </summary>
    ''' <param name="i_t_data">The client check table</param>
    ''' <param name="strCheckDate">The check date</param>
    ''' <param name="strHostName">The name of the client</param>
    ''' <returns>Error</returns>
    Public Function CheckBI(ByRef i_t_data As RSFEC.RSFECTable, ByVal strCheckDate As String, ByVal strHostName As String) As Boolean
        Dim lResult As Boolean

        '
        ' search for the PROGID
        '
        Dim strCLSID As String
        Dim strRegistryKeyToFindCLSID As String
        Dim strRegistryValueForInprocServer32 As String
        Dim strRegistryValueForLocalServer32 As String
        Dim strFilePath4Analyzer As String
        Dim strFilePath As String

        ' The install directory of the components is taken from the COM registration of this
        ' ProgID, resolved in the same way as in GetFileVersionOCX but without the .1 fallback.
        strRegistryKeyToFindCLSID = "SAPWADMXHTML.WADMXBrowser1\\CLSID"

        strCLSID = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, strRegistryKeyToFindCLSID, "")

        If Not strCLSID Is Nothing Then
            strRegistryValueForInprocServer32 = "CLSID\\" & strCLSID & "\\InProcServer32"
            strRegistryValueForLocalServer32 = "CLSID\\" & strCLSID & "\\LocalServer32"

            strFilePath = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, strRegistryValueForInprocServer32, "")
            If strFilePath Is Nothing Then
                strFilePath = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, strRegistryValueForLocalServer32, "")
            End If

            If Not strFilePath Is Nothing Then
                Dim iPos As Integer = strFilePath.LastIndexOf("\")
                If iPos <> -1 Then
                    strFilePath = strFilePath.Substring(0, iPos)
                End If
            End If
        End If

        ' The default value of this key gives a separate directory, which is used for
        ' BExAnalyzer.xla.
        strFilePath4Analyzer = GetRegistryValue(Microsoft.Win32.Registry.ClassesRoot, "SAP.BusinessExplorer.Analyzer\\path", "")

        ' Excel's location comes from its own COM registration, not from the component directory.
        GetFileVersionOCX("excel.exe", "Excel.Application", i_t_data, strCheckDate, strHostName)

        ' Each call adds one row, so the order of this list is the order of the file rows in the
        ' table.
        GetFileVersion("AxInterop.SHDocVw.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExAddin.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExAnalyzer.exe", strFilePath, i_t_data, strCheckDate, strHostName)
        ' This file is looked up in the Analyzer path; the other files in this list are looked up
        ' in the component directory.
        GetFileVersion("BExAnalyzer.xla", strFilePath4Analyzer, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExApi.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExCAControls.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExCommon.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExCommunication.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExControls.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExControls2.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExDialogOpenSave.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExDiffViewer.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExFormulaParser.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExGeneratedAll.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExInstaller.exe", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExMailTrace.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExOpenSaveServices.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExQueryDesigner.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExQueryDesignerFormulaParser.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExQueryDesignerStarter.exe", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExRDRuler.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExReplayController.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExReportDesigner.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExReportDesignerStarter.exe", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExSelectorAPI.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExSelectorDialog.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExSharedImageList.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExThemes.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExVariableScreen.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExWebApplicationDesigner.exe", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExXMLControls.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("BExXMLServices.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("Interop.MSXML2.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("Interop.SAPLogonCtrl.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("Interop.SHDocVw.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("SAP.Connector.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("SAP.Connector.Rfc.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("sapbwwmd.ocx", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("SAPWADMXHTML.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADBackendServices.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADBExData.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADBISPParse.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADChartControlHost.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADConst.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADControllib.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADConversion.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADHTMLEditHost.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADHTMLEditing.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADLowLevelServices.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADMain.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADMapControlHost.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADMetadataGeneration.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADMXHTML.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADPageobjects.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADPropertiesctl.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADRDHost.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADRDLoader.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADRTFIntellisense.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADRTFIsRegEx.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADServices.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADSnapShots.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADStyleSheetServices.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADTagLocator.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADTokenSearch.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("WADWizTemplate.dll", strFilePath, i_t_data, strCheckDate, strHostName)
        GetFileVersion("sapbexc700.xla", strFilePath, i_t_data, strCheckDate, strHostName)
        Return lResult

    End Function

    ''' <summary>
    ''' Does the body of the frontend check for the operating system
    ''' </summary>
    ''' <param name="i_t_data">The client check table</param>
    ''' <param name="strCheckDate">The check date</param>
    ''' <param name="strHostName">The name of the client</param>
    ''' <returns>Error</returns>
    Public Function CheckOperatingSystem(ByRef i_t_data As RSFEC.RSFECTable, ByVal strCheckDate As String, ByVal strHostName As String) As Boolean
        Dim lResult As Boolean
        '
        ' initializations
        '
        Dim strFileVersion As String
        Dim strOS As String

        ' Win32Windows with minor version 0 maps to Windows 95 and any higher minor version maps
        ' to Windows 98. On Win32NT, major 4 maps to NT, 5.0 to 2000 and 5.1 to XP.
        If System.Environment.OSVersion.Platform = PlatformID.Win32S Then
            strOS = CHECK_OS_WINDOWS_31
        ElseIf (System.Environment.OSVersion.Platform = PlatformID.Win32Windows And System.Environment.OSVersion.Version.Minor = 0) Then
            strOS = CHECK_OS_WINDOWS_95
        ElseIf (System.Environment.OSVersion.Platform = PlatformID.Win32Windows And System.Environment.OSVersion.Version.Minor > 0) Then
            strOS = CHECK_OS_WINDOWS_98
        ElseIf (System.Environment.OSVersion.Platform = PlatformID.Win32NT And System.Environment.OSVersion.Version.Major = 4) Then
            strOS = CHECK_OS_WINDOWS_NT
        ElseIf (System.Environment.OSVersion.Platform = PlatformID.Win32NT And System.Environment.OSVersion.Version.Major = 5 And System.Environment.OSVersion.Version.Minor = 0) Then
            strOS = CHECK_OS_WINDOWS_2000
        ElseIf (System.Environment.OSVersion.Platform = PlatformID.Win32NT And System.Environment.OSVersion.Version.Major = 5 And System.Environment.OSVersion.Version.Minor = 1) Then
            strOS = CHECK_OS_WINDOWS_XP

        Else
            ' Any other combination records only the platform name; for example, Win32NT 6.1 gives
            ' "Win32NT", and the version string below still shows the numbers.
            strOS = System.Environment.OSVersion.Platform.ToString
        End If

        ' The version has the form major.minor, two spaces, then build; for example, 6.1 build
        ' 7601 gives "6.1  7601".
        strFileVersion = System.Environment.OSVersion.Version.Major.ToString & "." & _
                         System.Environment.OSVersion.Version.Minor.ToString & "  " & _
                         System.Environment.OSVersion.Version.Build.ToString

        '
        ' save information
        '
        Dim strDateTime As String
        Dim lrsfec As New RSFEC.RSFEC
        lrsfec.CHECKDATE = strCheckDate
        lrsfec.HOSTNAME = strHostName
        lrsfec.TYPE = CHECK_TYPE_OPERATING_SYSTEM
        ' The OS name, version and date part are packed into FILEPATH, separated by three spaces
        ' each.
        lrsfec.FILEPATH = strOS & "   " & strFileVersion & "   " & strDateTime
        i_t_data.Add(lrsfec)

        Return lResult
    End Function

    ''' <summary>
    ''' Reads one named value from a key below the given hive without write access; an empty value
    ''' name reads the key's default value.
    ''' </summary>
    Public Function GetRegistryValue(ByVal registryArea As Microsoft.Win32.RegistryKey, ByVal strKeyName As String, ByVal strSubKeyName As String, Optional ByVal strDefault As String = Nothing) As String
        Dim lResult As String
        Dim rk As Microsoft.Win32.RegistryKey = registryArea.OpenSubKey(strKeyName, False)

        ' strDefault is returned only when the key itself is missing; when the key exists but the
        ' value does not, GetValue gives Nothing.
        If rk Is Nothing Then
            lResult = strDefault
        Else
            ' The handle is closed right after the read, so callers never own an open registry
            ' key.
            lResult = CType(rk.GetValue(strSubKeyName), String)
            rk.Close()
        End If

        Return lResult
    End Function

End Class
