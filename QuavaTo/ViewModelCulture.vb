' Imports a translation workbook that adds a language to the SQLite database. ImportOk_Execute
' asks for confirmation and an .xlsx file, stores the path in _fileName and starts the background
' worker. Its DoWork handler reads the culture code and language name from the sheet, adds a
' column for that code to each translated table, registers the language in the Cultura list,
' copies English text into the new cells and writes the sheet's rows into Dizionario2 and Elenco.
' DoWork hands its outcome to RunWorkerCompleted through _success, which reports it and closes the
' window.
Imports Microsoft.Win32
Imports OfficeOpenXml
Imports System.Data.SQLite
Imports System.Windows
Imports Common

Public Class ViewModelCulture : Inherits BaseViewModel
#Region "Enumeratori"

#End Region
#Region "Proprieta"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whatever instance the field holds;
    ''' assigning a new worker detaches the handlers from the old one and attaches them to the new
    ''' one.
    ''' </summary>
    Private WithEvents _backgroundWorker As System.ComponentModel.BackgroundWorker = Nothing
    Private _progressPercentage As Integer = 0
    Private _statusDescription As String = String.Empty
    Private _buttonImportEnabled As Boolean = True
    Private _buttonCancelEnabled As Boolean = True
    Private _downloadDirectoryInfo As System.IO.DirectoryInfo
    'Parametri BackgroundWorker
    Private _fileName As String = Nothing
    ''' <summary>
    ''' Written only by DoWork and read by RunWorkerCompleted, which runs after DoWork has returned,
    ''' so the value it sees is final.
    ''' </summary>
    Private _success As Boolean = False
#End Region
#Region "BindableBase"
    ''' <summary>
    ''' Each setter raises PropertyChanged with the property's own name so bound controls refresh;
    ''' the string has to match the property name exactly or the binding never updates.
    ''' </summary>
    Public Property ProgressPercentage As Integer
        Get
            Return _progressPercentage
        End Get
        Set(value As Integer)
            _progressPercentage = value
            RaisePropertyChanged("ProgressPercentage")
        End Set
    End Property
    Public Property StatusDescription As String
        Get
            Return _statusDescription
        End Get
        Set(value As String)
            _statusDescription = value
            RaisePropertyChanged("StatusDescription")
        End Set
    End Property
    Public Property ButtonImportEnabled As Boolean
        Get
            Return _buttonImportEnabled
        End Get
        Set(value As Boolean)
            _buttonImportEnabled = value
            RaisePropertyChanged("ButtonImportEnabled")
        End Set
    End Property
    Public Property ButtonCancelEnabled As Boolean
        Get
            Return _buttonCancelEnabled
        End Get
        Set(value As Boolean)
            _buttonCancelEnabled = value
            RaisePropertyChanged("ButtonCancelEnabled")
        End Set
    End Property
#End Region
#Region "Comandi"
    Private _importOk As DelegateCommand
    Public ReadOnly Property ImportOk As DelegateCommand
        Get
            Return _importOk
        End Get
    End Property
    ''' <summary>
    ''' Always True, so the command never disables itself; during an import the buttons are switched
    ''' off through ButtonImportEnabled and ButtonCancelEnabled instead.
    ''' </summary>
    Public Function ImportOk_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ImportOk_Execute()
        Dim ofd As OpenFileDialog
        Try
            ' Answering No leaves every value untouched and starts nothing.
            If MessageBox.Show(Application.InteractionLayer.getResource("809"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                ' Both buttons go off before the dialog opens; they come back on in the Else
                ' branch when the dialog is cancelled, or in RunWorkerCompleted after an import.
                ProgressPercentage = 0
                ButtonImportEnabled = False
                ButtonCancelEnabled = False
                ofd = New OpenFileDialog
                With ofd
                    .InitialDirectory = UserDefaultSaveFolder
                    .DefaultExt = ".xlsx"
                    .Filter = "Excel files (*.xlsx)|*.xlsx"
                    .Multiselect = False
                End With
                ' ShowDialog returns a nullable Boolean; both False and Nothing take the Else
                ' branch, so closing the dialog without a file re-enables the buttons.
                If ofd.ShowDialog() Then
                    ' The folder of the chosen file becomes the starting folder of the next
                    ' dialog.
                    UserDefaultSaveFolder = System.IO.Path.GetDirectoryName(ofd.FileName)
                    _fileName = ofd.FileName
                    ' A fresh worker is made for each import and the WithEvents field attaches all
                    ' three handlers to it. _fileName must be set before RunWorkerAsync because
                    ' DoWork reads it on the worker thread.
                    _backgroundWorker = New System.ComponentModel.BackgroundWorker
                    _backgroundWorker.WorkerReportsProgress = True
                    _backgroundWorker.RunWorkerAsync()
                Else
                    ButtonImportEnabled = True
                    ButtonCancelEnabled = True
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
        End Try
    End Sub

    Private _importCancel As DelegateCommand
    Public ReadOnly Property ImportCancel As DelegateCommand
        Get
            Return _importCancel
        End Get
    End Property
    Public Function ImportCancel_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ImportCancel_Execute()
        Try
            Application.InteractionLayer.closeWindows(GetType(ViewCulture))
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
        End Try
    End Sub
#End Region
#Region "Metodi"
    Public Sub New()
        MyBase.New("ViewModelCulture", Application.InteractionLayer.getResource("1064"))
        Try
            _backgroundWorker = New System.ComponentModel.BackgroundWorker
            _backgroundWorker.WorkerReportsProgress = True
            _importOk = New DelegateCommand(AddressOf ImportOk_Execute, AddressOf ImportOk_CanExecute)
            _importCancel = New DelegateCommand(AddressOf ImportCancel_Execute, AddressOf ImportCancel_CanExecute)
            ' BaseDirectory normally ends with a directory separator, so the format yields a
            ' Repository\Download folder inside the application directory.
            _downloadDirectoryInfo = New System.IO.DirectoryInfo(String.Format("{0}Repository\Download", AppDomain.CurrentDomain.BaseDirectory))
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread inside one Try: any exception not caught by the inner Try around
    ''' the first ALTER ends the run with _success False, and the Finally releases everything that
    ''' was created. A missing file, a missing sheet or a culture cell that fails the check also
    ''' ends the run as failed without writing anything.
    ''' </summary>
    Private Sub _backgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _backgroundWorker.DoWork
        Dim excelPackageFile As ExcelPackage = Nothing
        Dim excelWorksheet As ExcelWorksheet = Nothing
        Dim culture As String = Nothing
        Dim lingua As String = Nothing
        Dim dataSetTableAdapterElenco As QuavaTo.DataSetTableAdapters.Elenco_TableAdapter = Nothing
        Dim dataSetElencoDataTable As DataSet.ElencoDataTable = Nothing
        Dim sqliteCommand As SQLiteCommand = Nothing
        Dim sqliteConnection As SQLiteConnection = Nothing
        ' Both templates take the table as {0} and the culture code as column {1}; for culture de
        ' and table Comando they give ALTER TABLE Comando ADD COLUMN de text and UPDATE Comando
        ' SET de=en WHERE de IS NULL.
        Dim sql As String = "ALTER TABLE {0} ADD COLUMN {1} text"
        Dim sqlUpdate As String = "UPDATE {0} SET {1}=en WHERE {1} IS NULL"
        Dim flag As Boolean = True
        Try
            _success = False
            If System.IO.File.Exists(_fileName) Then
                StatusDescription = Application.InteractionLayer.getResource("807")
                ' Progress goes through ProgressChanged; the bar restarts from 0 for each phase
                ' below.
                _backgroundWorker.ReportProgress(0)
                excelPackageFile = New ExcelPackage(New System.IO.FileInfo(_fileName))
                excelWorksheet = excelPackageFile.Workbook.Worksheets.Item(1)
                If excelWorksheet IsNot Nothing Then
                    ' Cell B1 supplies the culture code, which becomes a column name in every
                    ' table, and C1 the language name written into the Cultura entry; Text gives
                    ' the cell's displayed text.
                    culture = excelWorksheet.Cells(1, 2).Text
                    lingua = excelWorksheet.Cells(1, 3).Text
                    ' The code is spliced into SQL text as an identifier, so it must consist only
                    ' of word characters: de or zh_CN pass, while pt-BR fails on the hyphen and
                    ' the run ends as failed without touching the database.
                    If culture <> String.Empty AndAlso System.Text.RegularExpressions.Regex.IsMatch(culture, "^\w+$") Then
                        _backgroundWorker.ReportProgress(5)
                        sqliteConnection = New System.Data.SQLite.SQLiteConnection(My.Settings.QuavaToConnectionString)
                        sqliteConnection.Open()
                        ' The new columns are added together or not at all, so an import that
                        ' fails midway can be run again.
                        Dim schemaTransaction As SQLiteTransaction = sqliteConnection.BeginTransaction()

                        ' This ALTER also decides the path. If it throws, for example because
                        ' SQLite rejects a duplicate column name, the schema changes are skipped;
                        ' the Cultura entry and the English fill are skipped too when Cultura
                        ' already offers the language (the shipped schema has columns for
                        ' languages it does not offer), and then only the sheet rows below are
                        ' written.
                        Try
                            ' The command is created before it runs, so it exists for the later
                            ' statements even when this ALTER throws.
                            sqliteCommand = New SQLiteCommand(String.Format(sql, "Comando", culture), sqliteConnection)
                            sqliteCommand.ExecuteNonQuery()
                            flag = True
                        Catch ex As Exception
                            flag = False
                        End Try
                        ' Looks up the Cultura list through Model in English and checks whether
                        ' any entry's Value equals the imported code.
                        Dim offered As Boolean = Model.selectElenco("en", "Cultura").Any(Function(c) c.Value = culture)

                        ' From here a failing statement reaches the outer Catch and the import
                        ' ends as failed. Columns added so far are undone when the connection
                        ' closes uncommitted; rows already written remain.
                        If flag Then
                            ' The remaining tables get a column with the same name; Misura gets
                            ' two, the code and the code plus Breve, for example de and deBreve,
                            ' giving twelve statements after Comando.
                            sqliteCommand.CommandText = String.Format(sql, "Dizionario2", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "Elenco", culture)
                            sqliteCommand.ExecuteNonQuery()

                            sqliteCommand.CommandText = String.Format(sql, "MenuMisura", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "MenuParametro", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "MenuParametroCkb", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "MenuParametroSottomenu", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "Misura", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "Misura", culture & "Breve")
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "MisuraEnumeratore", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "Modello", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "Parametro", culture)
                            sqliteCommand.ExecuteNonQuery()
                            sqliteCommand.CommandText = String.Format(sql, "ParametroEnumeratore", culture)
                            sqliteCommand.ExecuteNonQuery()
                        End If
                        ' Committed even when flag is False; the transaction then holds no change.
                        schemaTransaction.Commit()
                        ' For example, a new code de adds its columns and takes this branch; a
                        ' code whose columns already exist but which has no Cultura entry takes it
                        ' as well.
                        If flag OrElse Not offered Then
                            dataSetTableAdapterElenco = New DataSetTableAdapters.Elenco_TableAdapter
                            ' Deleting first makes the insert replace any earlier Cultura row for
                            ' the code instead of adding a second one; the language name fills six
                            ' text arguments.
                            dataSetTableAdapterElenco.Delete1(culture, "Cultura")
                            dataSetTableAdapterElenco.Insert1(culture, "Cultura", lingua, lingua, lingua, lingua, lingua, lingua, 0)
                            _backgroundWorker.ReportProgress(100)

                            ' Each fill copies the English column into the new one only where it
                            ' is still NULL, so text already present, for instance from an earlier
                            ' import, is kept. These statements run after the commit, outside the
                            ' transaction.
                            sqliteCommand.CommandText = String.Format(sqlUpdate, "Comando", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(10)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "Dizionario2", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(15)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "Elenco", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(20)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "MenuMisura", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(25)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "MenuParametro", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(30)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "MenuParametroCkb", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(35)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "MenuParametroSottomenu", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(40)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "Misura", culture)
                            sqliteCommand.ExecuteNonQuery()
                            ' The short name column is filled from enBreve rather than en, so
                            ' deBreve receives the English short name.
                            sqliteCommand.CommandText = String.Format("UPDATE {0} SET {1}=enBreve WHERE {1} IS NULL", "Misura", culture & "Breve")
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(50)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "MisuraEnumeratore", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(60)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "Modello", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(70)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "Parametro", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(80)

                            sqliteCommand.CommandText = String.Format(sqlUpdate, "ParametroEnumeratore", culture)
                            sqliteCommand.ExecuteNonQuery()
                            _backgroundWorker.ReportProgress(90)
                        End If

                        _backgroundWorker.ReportProgress(0)
                        ' Sheet data begins at row 3; row 1 holds the culture and language cells
                        ' read above.
                        Dim index As Integer = 3
                        ' Reading stops at the first row whose column A is empty. A blank B
                        ' cell in a row that has an id makes ToString throw, which fails the
                        ' import after the earlier rows were already written.
                        While excelWorksheet.Cells(index, 1).Value IsNot Nothing AndAlso excelWorksheet.Cells(index, 1).Value.ToString <> String.Empty
                            ' Reuses sql, whose ALTER template is no longer needed; only the
                            ' column name is formatted in, while the cell values go in as
                            ' parameters.
                            sql = String.Format("UPDATE Dizionario2 SET {0}=@valore WHERE IdDizionario=@id AND Classe=@classe",
                                                culture)
                            sqliteCommand.Connection = sqliteConnection
                            sqliteCommand.CommandText = sql
                            ' One command serves every row, so its parameters are cleared before
                            ' the three are added again; otherwise they would pile up across rows.
                            sqliteCommand.Parameters.Clear()
                            ' Column A is the id, B the class and C the text; If turns a Nothing C
                            ' cell into an empty string so ToString cannot fail here.
                            sqliteCommand.Parameters.AddWithValue("@valore", If(excelWorksheet.Cells(index, 3).Value, String.Empty).ToString)
                            sqliteCommand.Parameters.AddWithValue("@id", excelWorksheet.Cells(index, 1).Value.ToString)
                            sqliteCommand.Parameters.AddWithValue("@classe", excelWorksheet.Cells(index, 2).Value.ToString)
                            ' An id and class pair with no matching row changes nothing and raises
                            ' no error. A row with an empty text cell keeps the text it has.
                            If excelWorksheet.Cells(index, 3).Value IsNot Nothing Then sqliteCommand.ExecuteNonQuery()
                            index += 1
                            ' Progress wraps every 100 rows: after row 99 index is 100 and the bar
                            ' shows 0, after row 146 it shows 47.
                            _backgroundWorker.ReportProgress(index Mod 100)
                        End While

                        _backgroundWorker.ReportProgress(0)
                        index = 3
                        ' Elenco rows are read independently from columns D, E and F, starting
                        ' again at row 3 and stopping at the first empty D, so the two lists need
                        ' not be the same length.
                        While excelWorksheet.Cells(index, 4).Value IsNot Nothing AndAlso excelWorksheet.Cells(index, 4).Value.ToString <> String.Empty
                            sql = String.Format("UPDATE Elenco SET {0}=@valore WHERE IdElenco=@id AND Classe=@classe",
                                                culture)
                            sqliteCommand.Connection = sqliteConnection
                            sqliteCommand.CommandText = sql
                            sqliteCommand.Parameters.Clear()
                            sqliteCommand.Parameters.AddWithValue("@valore", If(excelWorksheet.Cells(index, 6).Value, String.Empty).ToString)
                            sqliteCommand.Parameters.AddWithValue("@id", excelWorksheet.Cells(index, 4).Value.ToString)
                            sqliteCommand.Parameters.AddWithValue("@classe", excelWorksheet.Cells(index, 5).Value.ToString)
                            ' As above, a row whose F cell is empty is skipped and keeps its
                            ' current text.
                            If excelWorksheet.Cells(index, 6).Value IsNot Nothing Then sqliteCommand.ExecuteNonQuery()
                            index += 1
                            _backgroundWorker.ReportProgress(index Mod 100)
                        End While

                        ' When the imported code is the current user's culture, the interaction
                        ' layer's resources are replaced with a fresh selection from Dizionario2
                        ' for that culture.
                        If culture = User.Culture Then
                            Application.InteractionLayer.Resources = Model.selectDizionario2(User.Culture)
                        End If

                        _backgroundWorker.ReportProgress(100)
                        ' Reached only after both loops finish; every earlier exit leaves _success
                        ' False, as set at the start of the run.
                        _success = True
                    End If
                End If
            End If
        Catch ex As Exception
            _success = False
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Each object is checked for Nothing because the run can stop before it was created;
            ' the command is disposed before the connection, which is closed before being
            ' disposed.
            If dataSetElencoDataTable IsNot Nothing Then
                dataSetElencoDataTable.Dispose()
            End If
            dataSetElencoDataTable = Nothing
            If dataSetTableAdapterElenco IsNot Nothing Then
                dataSetTableAdapterElenco.Dispose()
            End If
            dataSetTableAdapterElenco = Nothing
            If sqliteCommand IsNot Nothing Then
                sqliteCommand.Dispose()
            End If
            sqliteCommand = Nothing
            If sqliteConnection IsNot Nothing Then
                sqliteConnection.Close()
                sqliteConnection.Dispose()
            End If
            sqliteConnection = Nothing
            If excelPackageFile IsNot Nothing Then
                excelPackageFile.Dispose()
            End If
            excelPackageFile = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The worker was created on the UI thread, so BackgroundWorker raises this event there and the
    ''' bound property is set on that thread.
    ''' </summary>
    Private Sub _backgroundWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles _backgroundWorker.ProgressChanged
        Try
            ProgressPercentage = e.ProgressPercentage
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' DoWork catches its own exceptions, so the outcome comes from _success rather than e.Error.
    ''' Either outcome shows its message in the status text and a message box, re-enables the
    ''' buttons and closes the culture window.
    ''' </summary>
    Private Sub _backgroundWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _backgroundWorker.RunWorkerCompleted
        Try
            If _success Then
                StatusDescription = Application.InteractionLayer.getResource("356")
                MessageBox.Show(Application.InteractionLayer.getResource("356"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            Else
                StatusDescription = Application.InteractionLayer.getResource("357")
                MessageBox.Show(Application.InteractionLayer.getResource("357"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
            End If
            ButtonImportEnabled = True
            ButtonCancelEnabled = True
            Application.InteractionLayer.closeWindows(GetType(ViewCulture))
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodInfo.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
#End Region
End Class
