' Loads a language table from an Excel workbook, lets a bound UI choose device languages and font
' codes, and writes the chosen columns either back to Excel or to a single code-page-1252 file
' with font data appended. loadLanguagesFromFile must run first, because it creates the
' collections and _fontCodesList and pre-selects the English column. loadMeasureToDatagrid then
' builds the edit grid from _dataTableAvailableLanguages, _selectedLanguages and _idLanguagesList.
' saveLanguagesToTrd reads that grid column by column in selection order. Property setters raise
' PropertyChanged so bound views refresh when a table, collection or the save flag is replaced.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports Common
Imports OfficeOpenXml
Imports log4net

Public Class DeviceLanguages
    Implements INotifyPropertyChanged

    Private Shared _log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' canAddMoreFontCodes caps _fontCodesList at this count, and saveLanguagesToTrd only appends
    ''' font files for one, two or three distinct font codes.
    ''' </summary>
    Private Const MAX_FONT_CODES_ALLOWED As Integer = 3
    ''' <summary>
    ''' Zero-based index of the first language column in the data tables, which is worksheet column
    ''' 5. Worksheet columns 1 and 2 are typed as integers, and column 3 holds the
    ''' semicolon-separated special properties.
    ''' </summary>
    Private Const START_INDEX_COLUMN_LANGUAGES As Integer = 4
    Private Const FONT_TYPE_5x8 As String = "5x8"
    Private Const FONT_TYPE_6x8 As String = "6x8"
    ''' <summary>
    ''' Row-count threshold above which saveLanguagesToTrd writes a shorter padding block and an
    ''' extra trailing block.
    ''' </summary>
    Private Const NUM_ROW_RKG As Integer = 2400

    Private _availableLanguages As ObservableCollection(Of DeviceLanguage) = Nothing
    Private _selectedLanguages As ObservableCollection(Of DeviceLanguage) = Nothing
    Private _defaultEngLanguage As DeviceLanguage = Nothing
    Private _dataTableAvailableLanguages As DataTable = Nothing
    Private _dataTableEditLanguages As DataTable = Nothing
    ''' <summary>
    ''' Number of rows flagged LANG in the loaded sheet; canAddMoreLanguages uses it as the
    ''' selection limit.
    ''' </summary>
    Private _maxDeviceLanguages As Integer = 0
    Private _fontCodesList As List(Of String) = Nothing
    ''' <summary>
    ''' IDs of LANG rows in sheet order. loadMeasureToDatagrid writes the n-th selected language's
    ''' name into the n-th row listed here.
    ''' </summary>
    Private _idLanguagesList As List(Of Integer) = Nothing
    Private _fontsPath As String = Nothing
    Private _isButtonSaveLangEnabled As Boolean = False

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The edit table starts empty, so its view can be bound before any grid is built. The
    ''' available table stays Nothing until a load succeeds.
    ''' </summary>
    Public Sub New(fontsPath As String)
        _dataTableEditLanguages = New DataTable("XlsEditTableLanguages")
        _fontsPath = fontsPath
    End Sub

    Public Property DataTableAvailableLanguages As DataView
        Get
            Return _dataTableAvailableLanguages.DefaultView
        End Get
        Set(value As DataView)
            ' ToTable stores a new table, so later changes to the passed view do not reach the
            ' stored data.
            _dataTableAvailableLanguages = value.ToTable()
            RaisePropertyChanged("DataTableAvailableLanguages")
        End Set
    End Property

    Public Property DataTableEditLanguages As DataView
        Get
            Return _dataTableEditLanguages.DefaultView
        End Get
        Set(value As DataView)
            _dataTableEditLanguages = value.ToTable()
            RaisePropertyChanged("DataTableEditLanguages")
        End Set
    End Property

    Public Property AvailableLanguages As ObservableCollection(Of DeviceLanguage)
        Get
            Return _availableLanguages
        End Get
        Set(value As ObservableCollection(Of DeviceLanguage))
            _availableLanguages = value
            RaisePropertyChanged("AvailableLanguages")
        End Set
    End Property

    Public Property SelectedLanguages As ObservableCollection(Of DeviceLanguage)
        Get
            Return _selectedLanguages
        End Get
        Set(value As ObservableCollection(Of DeviceLanguage))
            _selectedLanguages = value
            RaisePropertyChanged("SelectedLanguages")
        End Set
    End Property

    Public Property IsButtonSaveLangEnabled As Boolean
        Get
            Return _isButtonSaveLangEnabled
        End Get
        Set(value As Boolean)
            _isButtonSaveLangEnabled = value
            RaisePropertyChanged("IsButtonSaveLangEnabled")
        End Set
    End Property

    Public ReadOnly Property MaxDeviceLanguages As Integer
        Get
            Return _maxDeviceLanguages
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds all language state from the worksheet at index 1 of the workbook. Returns True only
    ''' when an "English" column exists and no exception occurs. Without that column, the tables are
    ''' still filled but the result is False.
    ''' </summary>
    Public Function loadLanguagesFromFile(filename As String) As Boolean
        Dim dt As DataTable = Nothing
        Dim ds As DataSet = Nothing
        Dim arrColumnsValues As Object() = Nothing
        Dim headerStr As String = String.Empty
        Dim encodingCodeStr As String = String.Empty
        Dim truncStr As String = String.Empty
        Dim descrizioneStr As String = String.Empty
        Dim langNameStr As String = String.Empty
        Dim langObj As DeviceLanguage = Nothing
        Dim result As Boolean = False
        Dim listSpecialProperties As List(Of String) = Nothing
        Dim pck As ExcelPackage = Nothing

        Try
            _maxDeviceLanguages = 0
            _defaultEngLanguage = Nothing
            pck = New ExcelPackage(New IO.FileInfo(filename))
            ds = New DataSet
            dt = New DataTable("XlsTableLanguages")
            Dim worksheet As ExcelWorksheet = pck.Workbook.Worksheets(1)
            _availableLanguages = New ObservableCollection(Of DeviceLanguage)
            _selectedLanguages = New ObservableCollection(Of DeviceLanguage)
            _fontCodesList = New List(Of String)
            Dim rowGenerator As Integer = 1
            Dim column As Integer = 1

            ' The header row is read until the first empty cell, which fixes the column count for
            ' every data row.
            While (worksheet.Cells(rowGenerator, column).Value IsNot Nothing)
                headerStr = worksheet.Cells(rowGenerator, column).Value.ToString()
                dt.Columns.Add(headerStr)

                ' The first two columns are Int32, so Rows.Find by ID and CInt on MAXLEN work on
                ' numbers.
                If (column <= START_INDEX_COLUMN_LANGUAGES - 2) Then
                    dt.Columns(column - 1).DataType = GetType(Int32)
                End If

                ' Language headers are split on "-". For example, "A - b" gives description "A",
                ' code "B", font file "B_Font.font" and a third value defaulting to "1252". A
                ' header with no "-" throws, and the load returns False.
                If (column > START_INDEX_COLUMN_LANGUAGES) Then
                    descrizioneStr = headerStr.Split("-")(0).Trim()
                    encodingCodeStr = headerStr.Split("-")(1).Trim().ToUpper()
                    truncStr = String.Format("{0}_Font.font", encodingCodeStr)
                    langNameStr = If((headerStr.Split("-").Length <= 2), "1252", headerStr.Split("-")(2).Trim())
                    langObj = New DeviceLanguage(descrizioneStr, encodingCodeStr, truncStr, langNameStr)
                    dt.Columns(column - 1).ColumnName = langObj.Descrizione
                    ' The English column becomes the default language, is hidden, and is
                    ' pre-selected after the rows are read.
                    If langObj.Name.Equals("English", StringComparison.InvariantCultureIgnoreCase) Then
                        langObj.IsDefault = True
                        langObj.IsHidden = True
                        _defaultEngLanguage = langObj
                    End If
                    _availableLanguages.Add(langObj)
                End If
                column += 1
            End While

            rowGenerator += 1
            _idLanguagesList = New List(Of Integer)

            While (worksheet.Cells(rowGenerator, 1).Value IsNot Nothing)
                column = 1
                ' The array is sized to the header width, so cells beyond the last header are
                ' ignored.
                arrColumnsValues = New Object(dt.Columns.Count - 1) {}

                For i = 0 To arrColumnsValues.Count - 1
                    headerStr = worksheet.Cells(rowGenerator, column).Value
                    ' Column 3 holds flags such as "LANG;LPAD". LANG records the row ID and raises
                    ' the selectable-language limit. LPAD is only acted on later, in
                    ' TruncateAndApplyProperties.
                    If column = 3 AndAlso headerStr IsNot Nothing Then
                        listSpecialProperties = New List(Of String)
                        listSpecialProperties.AddRange(headerStr.ToString().ToUpper().Trim().Split(";").ToList())
                        If listSpecialProperties.Count > 0 Then
                            For Each splProp As String In listSpecialProperties
                                Select Case splProp
                                    Case "LANG"
                                        _idLanguagesList.Add(CType(worksheet.Cells(rowGenerator, 1).Value, Integer))
                                        _maxDeviceLanguages += 1
                                    Case "LPAD"
                                End Select
                            Next
                        End If
                    End If

                    ' Each language cell is cut to the row's column-2 length. For example, MAXLEN
                    ' 8 turns "Temperature" into "Temperat".
                    If (column - 1) > (START_INDEX_COLUMN_LANGUAGES - 1) Then
                        headerStr = Truncate(headerStr, worksheet.Cells(rowGenerator, 2).Value)
                    End If

                    arrColumnsValues(i) = headerStr
                    column += 1
                Next

                dt.Rows.Add(arrColumnsValues)
                rowGenerator += 1
            End While

            If dt IsNot Nothing Then
                If _defaultEngLanguage IsNot Nothing Then
                    _selectedLanguages.Add(_defaultEngLanguage)
                    ' "WE" is entered as the first font code alongside the pre-selected English
                    ' language. saveLanguagesToTrd removes the "WE" key when two or three codes
                    ' are in use.
                    _fontCodesList.Add("WE")
                    result = True
                End If
                ds.Tables.Add(dt)
                _dataTableAvailableLanguages = ds.Tables("XlsTableLanguages")
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            result = False
        Finally
            ' The workbook is released whether or not the load succeeded.
            If pck IsNot Nothing Then
                pck.Dispose()
            End If
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Errors are only logged, so the caller gets no signal that the export failed.
    ''' </summary>
    Public Sub saveLanguagesToExcel(filename As String)

        Try
            Downloader.ExportLanguagesDataTableToXls(DataTableEditLanguages.Table, filename, SelectedLanguages)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' Per row, it writes each language cell as 20 encoded characters plus a NUL, then one
    ''' character built from MAXLEN. Next come a padding block, a font index per selected language
    ''' and the font files. Unlike the Excel export, errors are logged and rethrown.
    ''' </summary>
    Public Sub saveLanguagesToTrd(filename As String)
        Dim sbTrd As Text.StringBuilder = Nothing
        Dim maxColumnIndex As Integer = 0
        Dim dictFontCodes As IDictionary(Of String, Integer) = Nothing
        Dim dictIndex As Integer = 0
        Dim listSpecialProperties As List(Of String) = Nothing
        Dim listFontCodes As List(Of String) = Nothing
        Dim dictFontCodesExceeded As List(Of String) = Nothing

        Try
            _log.Info(String.Format("Selected font codes: {0}", String.Join(", ", _fontCodesList)))
            sbTrd = New Text.StringBuilder
            maxColumnIndex = DataTableEditLanguages.Table.Columns.Count
            For Each oRow As DataRow In DataTableEditLanguages.Table.Rows
                listSpecialProperties = New List(Of String)
                ' An empty or DBNull SPECIAL cell yields a list holding one empty string, which
                ' matches no property.
                listSpecialProperties.AddRange(oRow("SPECIAL").ToString().ToUpper().Trim().Split(";").ToList())
                For i = START_INDEX_COLUMN_LANGUAGES To maxColumnIndex - 1
                    ' The column at index i is paired with SelectedLanguages(i - 4), which relies
                    ' on SetColumnsOrder having put the selected columns in selection order. Only
                    ' a SPECIAL cell that is exactly "LANG" skips re-encoding, because the whole
                    ' trimmed cell is passed as the type.
                    sbTrd.Append(GetStringEncoded(TruncateAndApplyProperties(oRow(i).ToString(), 20, listSpecialProperties, oRow("MAXLEN")), If(IsDBNull(oRow("SPECIAL")), "", oRow("SPECIAL").ToString().Trim()), SelectedLanguages(i - START_INDEX_COLUMN_LANGUAGES)))
                    sbTrd.Append(vbNullChar)
                Next

                sbTrd.Append(Chr(oRow("MAXLEN")))
            Next

            ' Large tables get two NULs and 34 0xFF characters; otherwise two NULs and 76 0xFF
            ' characters are written.
            If DataTableEditLanguages.Table.Rows.Count > NUM_ROW_RKG Then
                sbTrd.Append(vbNullChar & vbNullChar & New String(Chr(&HFF), 32) & Chr(&HFF) & Chr(&HFF))
            Else
                sbTrd.Append(vbNullChar & vbNullChar & New String(Chr(&HFF), 32 + 44))
            End If

            ' Each distinct font code gets an index in order of first use. For example, selections
            ' with codes WE, CY, WE give WE=0 and CY=1.
            dictFontCodes = New Dictionary(Of String, Integer)

            For Each lang As DeviceLanguage In _selectedLanguages
                If Not dictFontCodes.ContainsKey(lang.FontCode) Then
                    dictFontCodes.Add(lang.FontCode, dictIndex)
                    dictIndex += 1
                End If
            Next

            sbTrd.Append(getFontCodesChar(dictFontCodes))
            listFontCodes = New List(Of String)
            listFontCodes.Add(FONT_TYPE_6x8)
            listFontCodes.Add(FONT_TYPE_5x8)
            dictFontCodesExceeded = New List(Of String)
            dictFontCodesExceeded.Add("CY")
            dictFontCodesExceeded.Add("CE")
            dictFontCodesExceeded.Add("TK")

            ' With one code, CY then CE files are appended for 6x8 and again for 5x8. With three
            ' codes, WE is dropped and the remaining codes' files follow. With zero or more than
            ' three codes, no font files are appended.
            If dictFontCodes.Count = 1 Then
                For Each fontType As String In listFontCodes
                    ' Font files are read with the same 1252 code page used for the final write,
                    ' so each byte stays a single character.
                    sbTrd.Append(File.ReadAllText(getPathFileByFontCode("CY", fontType), System.Text.Encoding.GetEncoding(CType("1252", Integer))))
                    sbTrd.Append(File.ReadAllText(getPathFileByFontCode("CE", fontType), System.Text.Encoding.GetEncoding(CType("1252", Integer))))
                Next
            ElseIf dictFontCodes.Count = 3 Then
                dictFontCodes.Remove("WE")

                For Each fontType As String In listFontCodes
                    For Each entry In dictFontCodes
                        sbTrd.Append(File.ReadAllText(getPathFileByFontCode(entry.Key, fontType), System.Text.Encoding.GetEncoding(CType("1252", Integer))))
                    Next
                Next
            ElseIf dictFontCodes.Count = 2 Then
                ' With two codes, the non-WE code is taken out of the CY/CE/TK list, and the first
                ' code left there fills the other slot. For example, WE and TK give TK then CY for
                ' each font type.
                dictFontCodes.Remove("WE")

                For Each entry In dictFontCodes
                    dictFontCodesExceeded.Remove(entry.Key)
                Next

                For Each fontType As String In listFontCodes
                    For Each entry In dictFontCodes
                        sbTrd.Append(File.ReadAllText(getPathFileByFontCode(entry.Key, fontType), System.Text.Encoding.GetEncoding(CType("1252", Integer))))
                    Next

                    sbTrd.Append(File.ReadAllText(getPathFileByFontCode(dictFontCodesExceeded(0), fontType), System.Text.Encoding.GetEncoding(CType("1252", Integer))))
                Next
            End If

            If DataTableEditLanguages.Table.Rows.Count > NUM_ROW_RKG Then
                sbTrd.Append(New String(Chr(&HFF), 4) & Chr(&HFF) & Chr(&HFF) & Chr(&HFF))
            End If

            File.WriteAllText(filename, sbTrd.ToString(), System.Text.Encoding.GetEncoding(CType("1252", Integer)))
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Adds a code once. If no file has been loaded, the list is Nothing and the call only logs the
    ''' exception.
    ''' </summary>
    Public Sub addFontCode(fontCode As String)

        Try
            If Not _fontCodesList.Contains(fontCode) Then
                _fontCodesList.Add(fontCode)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' A code is kept while any selected language still uses it, so the language must leave
    ''' SelectedLanguages before its code can be removed.
    ''' </summary>
    Public Sub removeFontCode(fontCode As String)

        Try
            If Not _selectedLanguages.Any(Function(sl) sl.FontCode = fontCode) Then
                If _fontCodesList.Contains(fontCode) Then
                    _fontCodesList.Remove(fontCode)
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' True if the code is already listed or a slot is free. For example, {WE, CY, CE} returns True
    ''' for CY and False for TK.
    ''' </summary>
    Public Function canAddMoreFontCodes(fontCode As String) As Boolean
        Dim remaining As Integer = 0

        If _fontCodesList.Contains(fontCode) Then
            Return True
        End If

        remaining = MAX_FONT_CODES_ALLOWED - _fontCodesList.Count

        If remaining > 0 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' The pre-selected English language counts. With 3 LANG rows and 3 selections, the result is
    ''' False.
    ''' </summary>
    Public Function canAddMoreLanguages() As Boolean
        Dim remaining As Integer = 0
        remaining = _maxDeviceLanguages - _selectedLanguages.Count

        If remaining > 0 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Copies the available table, drops the unselected language columns, orders the rest, and
    ''' fills each LANG row with the selected language names. It then publishes the result and
    ''' enables saving. Duplicate IDs, or fewer selections than LANG rows, make it return False.
    ''' </summary>
    Public Function loadMeasureToDatagrid()
        Dim result As Boolean = False
        Dim dt As DataTable = Nothing
        Dim ds As DataSet = Nothing
        Dim column As Integer = 0
        Dim row As DataRow = Nothing
        Dim columnMeasuresCount As Integer = 0
        Dim pos As Integer = 0

        Try
            ds = New DataSet
            dt = New DataTable("XlsEditTableLanguages")
            dt = _dataTableAvailableLanguages.Copy()
            dt.TableName = "XlsEditTableLanguages"
            dt.PrimaryKey = {dt.Columns("ID")}

            For Each c As DataColumn In _dataTableAvailableLanguages.Columns
                ' The index counts source columns, so the first four columns are always kept.
                ' Other columns are matched to selections by Descrizione, ignoring case.
                If column > START_INDEX_COLUMN_LANGUAGES - 1 AndAlso Not _selectedLanguages.Any(Function(sl) sl.Descrizione.Equals(c.ColumnName, StringComparison.InvariantCultureIgnoreCase)) Then
                    dt.Columns.Remove(dt.Columns(c.ColumnName))
                End If

                column += 1
            Next

            SetColumnsOrder(dt, _selectedLanguages)
            pos = 0

            For Each v In _idLanguagesList
                column = 0
                columnMeasuresCount = 0
                row = dt.Rows.Find(v)
                columnMeasuresCount = CInt(row("MAXLEN"))

                For i = START_INDEX_COLUMN_LANGUAGES To dt.Columns.Count - 1
                    ' The name is right-aligned to MAXLEN but never cut. For example, "Dansk" with
                    ' MAXLEN 8 becomes "   Dansk".
                    row(i) = _selectedLanguages(pos).Name.PadLeft(columnMeasuresCount, " "c)
                Next

                pos += 1
            Next

            ds.Tables.Add(dt)
            ' The setter copies the table again and notifies the bound grid.
            DataTableEditLanguages = ds.Tables("XlsEditTableLanguages").DefaultView
            _log.Info(String.Format("Translations correctly loaded to UI grid"))
            IsButtonSaveLangEnabled = True
            result = True
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            result = False
        End Try

        Return result
    End Function

    Public Overrides Function ToString() As String
        Dim output As String = String.Empty

        For Each item As DeviceLanguage In _selectedLanguages
            ' Each selected header is followed by a space, including the last one.
            output &= String.Format("{0} ", item.HeaderLinguaExcel)
        Next

        Return output
    End Function

    ''' <summary>
    ''' Each selected language becomes one character whose code is its font index, followed by three
    ''' NULs. Every selected FontCode must be a key in the dictionary.
    ''' </summary>
    Private Function getFontCodesChar(dictLanguages As Dictionary(Of String, Integer)) As String
        Dim sb As Text.StringBuilder = Nothing
        sb = New Text.StringBuilder

        For Each lang As DeviceLanguage In _selectedLanguages
            sb.Append(Chr(dictLanguages(lang.FontCode)))
        Next

        sb.Append(vbNullChar & vbNullChar & vbNullChar)

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Returns the first match for a pattern such as "CY*6x8.font". The order of GetFiles is not
    ''' guaranteed, so several matches make the choice arbitrary. When nothing matches, the
    ''' IOException reaches saveLanguagesToTrd, which rethrows it.
    ''' </summary>
    Private Function getPathFileByFontCode(fontCode As String, fontType As String) As String
        Dim d As IO.DirectoryInfo = New IO.DirectoryInfo(_fontsPath)
        Dim files As IO.FileInfo() = d.GetFiles(fontCode & "*" + fontType + ".font")

        If files.Length > 0 Then
            _log.Info(String.Format("Added Font file: {0} - type {1} to manage font code {2}", files(0).FullName, fontType, fontCode))
            Return files(0).FullName
        Else
            Throw New IO.IOException("Font file for " & fontCode & " font code and type " & fontType & " not found")
        End If

    End Function

#Region "Static"

    ''' <summary>
    ''' Unlike the loader's check, the name is trimmed first. A null language is logged and reported
    ''' as False.
    ''' </summary>
    Public Shared Function isDefaultLanguage(language As DeviceLanguage) As Boolean
        Dim res As Boolean = False

        Try
            res = language.Name.Trim().Equals("English", StringComparison.InvariantCultureIgnoreCase)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            res = False
        End Try

        Return res
    End Function

    ''' <summary>
    ''' CInt uses banker's rounding. For example, "ab" at length 5 gives 3.5, rounded to 4, so "  ab
    ''' ". At length 7 it gives 4.5, rounded to 4, so "  ab   ". A source longer than length is
    ''' returned unchanged.
    ''' </summary>
    Public Shared Function PadBoth(source As String, length As Integer) As String
        Dim spaces As Integer = length - source.Length
        Dim padLeft As Integer = CInt(spaces / 2 + source.Length)
        Return source.PadLeft(padLeft).PadRight(length)
    End Function

    ''' <summary>
    ''' For a language whose code is not 1252, the text is encoded in that code page and the bytes
    ''' are read back as 1252 characters. The final 1252 write then emits the language's native
    ''' bytes. EncodingCode must parse as an integer.
    ''' </summary>
    Private Shared Function GetStringEncoded(testo As String, type As String, lang As DeviceLanguage) As String
        Dim result As String = testo

        If Not lang.EncodingCode.Equals("1252", StringComparison.InvariantCultureIgnoreCase) Then
            Select Case type
                Case "LANG"
                    Exit Select
                Case Else
                    result = System.Text.Encoding.GetEncoding(CType("1252", Integer)).GetString(System.Text.Encoding.GetEncoding(CType(lang.EncodingCode, Integer)).GetBytes(testo))
                    Exit Select
            End Select
        End If

        Return result
    End Function

    ''' <summary>
    ''' The default result is value cut or right-padded to maxLength. LPAD instead right-aligns the
    ''' original value within realLength and pads to maxLength. For example, "ON" with realLength 5
    ''' becomes "   ON" plus 15 spaces. A realLength above maxLength gives a longer result.
    ''' </summary>
    Public Shared Function TruncateAndApplyProperties(value As String, maxLength As Integer, listProperties As List(Of String), realLength As Integer) As String
        Dim result As String = String.Empty

        If String.IsNullOrEmpty(value) Then
            Return value.PadRight(maxLength, " "c)
        End If


        If value.Length <= maxLength Then
            result = value.PadRight(maxLength, " "c)
        Else
            result = value.Substring(0, maxLength)
        End If

        If listProperties IsNot Nothing AndAlso listProperties.Count > 0 Then

            For Each specProp As String In listProperties
                Select Case specProp
                    Case "LPAD"
                        If value.Length <= realLength Then
                            result = value.PadLeft(realLength, " "c).PadRight(maxLength, " "c)
                        Else
                            result = value.Substring(0, realLength).PadRight(maxLength, " "c)
                        End If
                    Case Else
                End Select
            Next
        End If

        Return result
    End Function

    ''' <summary>
    ''' Nothing or an empty string is returned as is; otherwise the value is cut to maxLength.
    ''' </summary>
    Public Shared Function Truncate(value As String, maxLength As Integer) As String

        If String.IsNullOrEmpty(value) Then Return value

        If value.Length > maxLength Then
            Return value.Substring(0, maxLength)
        End If

        Return value
    End Function

    ''' <summary>
    ''' Moves each language's column to positions 4, 5 and so on in collection order. Each item must
    ''' have a column named by its Descrizione.
    ''' </summary>
    Public Shared Sub SetColumnsOrder(table As DataTable, languages As ObservableCollection(Of DeviceLanguage))
        Dim index As Integer = 4

        For Each item In languages
            table.Columns(item.Descrizione).SetOrdinal(index)
            index += 1
        Next

    End Sub
#End Region

#Region "Private"

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

#End Region

End Class
