Imports System.Collections.ObjectModel
Imports System.Data.SQLite
Imports System.Reflection
Imports QuavaTo

''' <summary>
''' The database paths of the jobs through Model's functions as the program calls them, on a copy
''' of the shipped main database.
''' </summary>
<Collection("Database")>
Public Class ModelDatabaseTests
    Implements IClassFixture(Of ShippedDatabase)

    Private ReadOnly _db As ShippedDatabase

    Public Sub New(db As ShippedDatabase)
        _db = db
        _db.Use()
    End Sub

    ''' <summary>A model (configuration table 1, as shipped) and a channel for the device tests.</summary>
    Private Sub addModelAndChannel()
        ShippedDatabase.Exec(_db.MainPath,
            "DELETE FROM Modello", "DELETE FROM Canale", "DELETE FROM Dispositivo", "DELETE FROM Misura",
            "INSERT INTO Modello (IdModello, CodiceModello, IdFamiglia, FunzioneLettura, en, IdTabellaConfigurazione) VALUES (1, 'M1', 7, 4, 'Model one', 1)",
            "INSERT INTO Canale (IdCanale, Stato, Descrizione, ProtocolloModbus, IndirizzoIP, Porta) VALUES (1, 1, 'Bench', 3, '127.0.0.1', 502)")
    End Sub

    ''' <summary>
    ''' Model.saveCanale takes a ViewModelChannel, whose base class holds WPF types (no instance of it
    ''' under Mono): its two adapter calls, as it makes them.
    ''' </summary>
    Private Shared Sub saveCanale(c As Channel)
        Using da As New DataSetTableAdapters.Canale_CRUD_TableAdapter
            If da.Update1(c.Stato, c.Descrizione, c.IndirizzoIp, c.Porta, c.Seriale, c.Velocita, c.Formato, c.Parita, c.StopBit, c.ProtocolloModbus, c.NumeroTelefono, c.UltimoIndirizzoIpIn, If(c.KeepAlive, 0), c.StringaInitModem, c.IdCanale) = 0 Then
                da.Insert1(c.Stato, c.Descrizione, c.IndirizzoIp, c.Porta, c.Seriale, c.Velocita, c.Formato, c.Parita, c.StopBit, c.ProtocolloModbus, c.NumeroTelefono, c.UltimoIndirizzoIpIn, If(c.KeepAlive, 0), c.StringaInitModem)
            End If
        End Using
    End Sub

    <Fact>
    Public Sub Channel_SavedListedUpdatedAndDeleted()
        ShippedDatabase.Exec(_db.MainPath, "DELETE FROM Canale")
        saveCanale(New Channel With {.Stato = 1, .Descrizione = "Bench", .IndirizzoIp = "127.0.0.1", .Porta = 502, .ProtocolloModbus = 3, .KeepAlive = 0})

        Dim saved As Channel = Model.selectAllCanale().Single(Function(c) c.Descrizione = "Bench")
        Assert.Equal("127.0.0.1", saved.IndirizzoIp)
        Assert.Equal(502L, saved.Porta)
        Assert.Equal(3L, saved.ProtocolloModbus)
        Assert.Equal("Active", saved.StatoDescrizione)
        Assert.Equal(Channel.CHANNEL_TYPE.ETHERNET_CLIENT, saved.Type)

        ' A channel with its id is updated, not added.
        saved.Descrizione = "Bench 2"
        saved.Porta = 5020
        saveCanale(saved)
        Assert.Equal({"Bench 2"}, Model.selectAllCanale().Select(Function(c) c.Descrizione).ToArray())
        Assert.Equal(5020L, Model.selectCanaleByIdCanale(saved.IdCanale).Porta)

        Model.deleteCanale(CInt(saved.IdCanale))
        Assert.Empty(Model.selectAllCanale())
    End Sub

    ''' <summary>
    ''' New channels as ViewChannel leaves them (Stato as the class sets it; a modem's keep-alive may
    ''' stay unset): both are in the channel list, the device form's list and read back by id.
    ''' </summary>
    <Fact>
    Public Sub Channel_NewOnes_ListedWithKeepAliveUnset()
        ShippedDatabase.Exec(_db.MainPath, "DELETE FROM Canale")
        saveCanale(New Channel With {.Descrizione = "Bench", .IndirizzoIp = "127.0.0.1", .Porta = 502, .ProtocolloModbus = 3, .KeepAlive = 0})
        saveCanale(New Channel With {.Descrizione = "Modem", .Seriale = "COM1", .Velocita = 9600, .Formato = 8, .Parita = 0, .StopBit = 1, .ProtocolloModbus = 2, .NumeroTelefono = "123"})

        Assert.Equal({"Modem", "Bench"}, Model.selectAllCanale().Select(Function(c) c.Descrizione).ToArray())
        Assert.Equal({"Modem", "Bench"}, Model.selectCanale().Select(Function(c) c.Description).ToArray())
        Dim modem As Channel = Model.selectCanaleByIdCanale(CLng(Model.selectCanale()(0).Value))
        Assert.Equal(Channel.CHANNEL_TYPE.MODEM, modem.Type)
        Assert.Equal(0L, modem.KeepAlive)
    End Sub

    ''' <summary>
    ''' Device is a WPF-bound class (its Visibility fields), so saveDispositivo and
    ''' selectDispositivoByIdDispositivo, which build one, can't run under Mono: their adapter calls in
    ''' their order, their configuration look-up (selectCfg), and the project files and delete as
    ''' ViewModelDevices makes them.
    ''' </summary>
    <Fact>
    Public Sub Device_InsertedUpdatedReadAndDeletedWithItsProjectFiles()
        addModelAndChannel()
        ShippedDatabase.Exec(_db.MainPath,
            "INSERT INTO Dispositivo (IdDispositivo, IdModello, IdCanale, Stato, Descrizione, IndirizzoNodo, Log, FormeOnda, DatalogIntegrato, NumeroRevisione, NumeroSeriale) VALUES (1, 1, 1, 1, 'Other', 1, 0, 0, 0, 1, 1)",
            "UPDATE TabellaConfigurazione SET Len = 16, IndirizzoModbus = '0x1000' WHERE IdConfigurazione = 'LOGO'")
        Dim id As Long
        Using da As New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            ' A new device (id 0): Update2 changes no row, so saveDispositivo inserts it and takes
            ' the largest id as its id.
            Assert.Equal(0, da.Update2(1, 1, 1, "Genset", 5, 400, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 1, 0, 0, 2, 1234, 0))
            da.Insert2(1, 1, 1, "Genset", 5, 400, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 1, 0, 0, 2, 1234)
            id = da.GetMaxIDDispositivo().Value
            Assert.Equal(2L, id)
            ' Saved again under its id: updated in place.
            Assert.Equal(1, da.Update2(1, 1, 1, "Genset 2", 6, 400, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 1, 0, 0, 2, 1234, id))
            da.UpdateIdModelloReale(Nothing, id)

            Dim row As DataSet.Dispositivo_CRUDRow = da.GetDataByIdDispositivo(id).Single()
            Assert.Equal("Genset 2", row.Descrizione)
            Assert.Equal(6L, row.IndirizzoNodo)
            Assert.Equal(400L, row.V_Max)
            Assert.True(row.IsV_NVNull)
            Assert.Equal(1234L, row.NumeroSeriale)
            Assert.Equal("Model one", row.DescrizioneModello)
            Assert.Equal("Bench", row.DescrizioneCanale)
            Assert.Equal(4L, row.FunzioneLettura)
            Assert.Equal(2, da.GetData().Count)
            Assert.Equal({id}, da.GetDataByConLog().Select(Function(r) r.IdDispositivo).ToArray())
        End Using
        Assert.Equal({"0x1000", "16"}, Model.selectCfg(id, "LOGO"))
        Assert.Equal({Nothing, "0"}, Model.selectCfg(id, "NONE"))

        ' Project files: a second save of one item replaces its file.
        Model.saveProjectFilesByDeviceAndPrjItem(CInt(id), 1, "a.sns")
        Model.saveProjectFilesByDeviceAndPrjItem(CInt(id), 1, "b.sns")
        Model.saveProjectFilesByDeviceAndPrjItem(CInt(id), 2, "c.pro")
        Dim files As Dictionary(Of Integer, String) = Model.loadProjectFilesByDevice(CInt(id))
        Assert.Equal("b.sns", files(1))
        Assert.Equal("c.pro", files(2))
        Assert.Equal("c.pro", Model.loadProjectFilesByDeviceAndPrjItem(CInt(id), 2)(2))

        ' As ViewModelDevices deletes: the files, then the device; the result is the largest id left.
        Model.deleteProjectFilesBYDevice(CInt(id))
        Assert.Equal(1, Model.deleteDispositivo(CInt(id)))
        Assert.Empty(Model.loadProjectFilesByDevice(CInt(id)))
        Assert.Null(Model.deleteDispositivo(1))
        Using da As New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            Assert.Equal(0, da.GetData().Count)
        End Using
    End Sub

    <Fact>
    Public Sub Chart_SavedWithItsMeasures_ListedAndDeleted()
        addModelAndChannel()
        ShippedDatabase.Exec(_db.MainPath,
            "INSERT INTO Dispositivo (IdDispositivo, IdModello, IdCanale, Stato, Descrizione) VALUES (3, 1, 1, 1, 'Genset')",
            "INSERT INTO Misura (IdModelloMisura, IdModello, IdMisura, en, UM) VALUES (1, 1, 101, 'Voltage', 'V')",
            "INSERT INTO Misura (IdModelloMisura, IdModello, IdMisura, en, UM) VALUES (2, 1, 102, 'Current', 'A')")

        Dim idChart As Long = Model.saveGrafico(New Chart(0, 3, "Power", Nothing))
        Assert.True(idChart > 0)
        Model.insertGraficoMisura(idChart, New ObservableCollection(Of ChartMeasure) From {
            New ChartMeasure(idChart, 3, 101, 0, 500, 1, "#FF0000", Nothing, Nothing),
            New ChartMeasure(idChart, 3, 102, 0, 50, 2, "#0000FF", Nothing, Nothing)})

        Dim chart As Chart = Model.selectAllGrafico().Single()
        Assert.Equal(idChart, chart.IdGrafico)
        Assert.Equal("Power", chart.Descrizione)
        Assert.Equal("Genset", chart.DescrizioneDispositivo)
        Dim measures As ObservableCollection(Of ChartMeasure) = Model.selectGraficoMisuraByIdGrafico(idChart, 3, "en")
        Assert.Equal({101L, 102L}, measures.Select(Function(m) m.IdMisura).OrderBy(Function(i) i).ToArray())
        Dim voltage As ChartMeasure = measures.First(Function(m) m.IdMisura = 101)
        Assert.Equal({0L, 500L, 1L}, {voltage.Min, voltage.Max, voltage.Zorder})
        Assert.Equal("#FF0000", voltage.Colore)
        Assert.Equal("Voltage", voltage.Descrizione)

        ' Renamed under its id, one measure taken off, then all, then the chart.
        Assert.Equal(idChart, Model.saveGrafico(New Chart(idChart, 3, "Power 2", Nothing)))
        Assert.Equal("Power 2", Model.selectAllGrafico().Single().Descrizione)
        Model.deleteGraficoMisura(idChart, 101)
        Assert.Equal({102L}, Model.selectGraficoMisuraByIdGrafico(idChart, 3, "en").Select(Function(m) m.IdMisura).ToArray())
        Model.deleteGraficoMisura(idChart)
        Assert.Empty(Model.selectGraficoMisuraByIdGrafico(idChart, 3, "en"))
        Model.deleteGrafico(CInt(idChart))
        Assert.Empty(Model.selectAllGrafico())
    End Sub

    ''' <summary>A measure that fails to insert leaves none of the chart's measures stored, not those before it, and the save is reported as failed.</summary>
    <Fact>
    Public Sub Chart_MeasureInsertFails_NoneOfItsMeasuresKept()
        addModelAndChannel()
        ShippedDatabase.Exec(_db.MainPath,
            "INSERT INTO Misura (IdModelloMisura, IdModello, IdMisura, en, UM) VALUES (1, 1, 101, 'Voltage', 'V')",
            "CREATE TRIGGER Refuse102 BEFORE INSERT ON GraficoMisura WHEN NEW.IdMisura = 102 BEGIN SELECT RAISE(ABORT, 'refused'); END")
        Try
            Assert.ThrowsAny(Of Exception)(Sub() Model.insertGraficoMisura(1, New ObservableCollection(Of ChartMeasure) From {
                New ChartMeasure(1, 3, 101, 0, 500, 1, "#FF0000", Nothing, Nothing),
                New ChartMeasure(1, 3, 102, 0, 50, 2, "#0000FF", Nothing, Nothing)}))
            Assert.Empty(Model.selectGraficoMisuraByIdGrafico(1, 3, "en"))
        Finally
            ShippedDatabase.Exec(_db.MainPath, "DROP TRIGGER Refuse102", "DELETE FROM GraficoMisura")
        End Try
    End Sub

    ''' <summary>Index i takes the palette's colour i, wrapping past the end (ViewModelLog picks Colors(i) directly too).</summary>
    <Fact>
    Public Sub GetColor_TakesThePaletteEntryAtTheIndex()
        Dim palette As New List(Of String) From {"#000001", "#000002", "#000003"}
        Assert.Equal({"#000001", "#000002", "#000003", "#000001"}, {0, 1, 2, 3}.Select(Function(i) Model.getColor(palette, i)).ToArray())
    End Sub

    <Fact>
    Public Sub User_SavedAndItsCultureReadBack()
        ' Model.saveUtente takes a view model (WPF-bound base class): its adapter calls, as it makes them.
        Using da As New DataSetTableAdapters.Utente_CRUD_TableAdapter
            If da.Update1("operator", "secret", "operator@example.com", "it") = 0 Then da.Insert1("operator", "secret", "operator@example.com", "it")
        End Using

        ' One user row: the save updates it, and start-up reads its culture.
        Assert.Equal("it", Model.selectUtenteCultura())
        Dim user As User = Model.selectUtente()
        Assert.Equal("operator", user.Username)
        Assert.Equal("secret", user.Password)
        Assert.Equal("operator@example.com", user.Email)
    End Sub

    <Fact>
    Public Sub Settings_ReadAndSaved_OnlyRowsThatExist()
        Dim settings As Dictionary(Of Integer, Setting) = Model.selectImpostazioni()
        Assert.False(settings(1).ValoreInt.HasValue)

        Assert.Equal(1, Model.saveImpostazione(New Setting(5, settings(5).Descrizione, Nothing, "14/12/2026")))
        Assert.Equal(1, Model.saveImpostazione(New Setting(1, settings(1).Descrizione, 3, Nothing)))
        ' Update only: an id with no row is not added.
        Assert.Equal(0, Model.saveImpostazione(New Setting(99, "none", 1, Nothing)))

        settings = Model.selectImpostazioni()
        Assert.Equal("14/12/2026", settings(5).ValoreString)
        Assert.Equal(3L, settings(1).ValoreInt)
        Assert.Equal(String.Empty, settings(1).ValoreString)
        Assert.False(settings.ContainsKey(99))
    End Sub

    <Fact>
    Public Sub InteractionLayer_GetAndSaveSetting()
        Dim layer As New InteractionLayer With {.Settings = Model.selectImpostazioni()}
        Assert.Equal("Driver package date", layer.getSetting(5).Descrizione)
        Assert.Null(layer.getSetting(99))

        ' As ViewModelDriver stores the driver package date.
        Assert.True(layer.saveSetting(5, Nothing, "14/12/2026"))
        Assert.Equal("14/12/2026", layer.getSetting(5).ValoreString)
        Assert.Equal("Driver package date", layer.getSetting(5).Descrizione)
        Assert.Equal("14/12/2026", Model.selectImpostazioni()(5).ValoreString)

        ' No row: nothing written, nothing kept.
        Assert.False(layer.saveSetting(99, 1, Nothing))
        Assert.Null(layer.getSetting(99))
    End Sub

    <Fact>
    Public Sub DriverImport_ReplacesAMainTableWithItsDriverTable()
        ShippedDatabase.Exec(_db.MainPath, "INSERT INTO MenuMisura (IdMenuMisura, it, en, Psw) VALUES (9, 'Vecchio', 'Old', 0)")
        ShippedDatabase.Exec(_db.DriverPath,
            "INSERT INTO DRVEXPR_MenuMisura VALUES (1, 'Tensioni', 'Voltages', 'Tensions', 'Napiecia', 'Tensiones', 'Napryazheniya', 'Dien ap', NULL)",
            "INSERT INTO DRVEXPR_MenuMisura VALUES (2, 'Correnti', 'Currents', 'Courants', 'Prady', 'Corrientes', 'Toki', 'Dong dien', 3)")

        ' ViewModelDriver's import (ViewModelDriver.vb:686-722) runs in its view model's background
        ' worker, which needs WPF: the same steps on the same adapters, in its order.
        Dim taMenuMisura As New DataSetTableAdapters.MenuMisura_TableAdapter
        Dim dt As DataSetDriver.DRVEXPR_MenuMisuraDataTable = New DataSetDriverTableAdapters.DRVEXPR_MenuMisura_TableAdapter().GetData
        Dim connection As SQLiteConnection = CType(GetType(DataSetTableAdapters.MenuMisura_TableAdapter).GetProperty("Connection", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(taMenuMisura), SQLiteConnection)
        connection.Open()
        Using tr = connection.BeginTransaction
            For Each command As SQLiteCommand In TryCast(taMenuMisura.GetType().GetProperty("CommandCollection", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.GetProperty).GetValue(taMenuMisura, Nothing), SQLiteCommand())
                command.Transaction = tr
            Next
            taMenuMisura.DeleteAll()
            For Each r As DataSetDriver.DRVEXPR_MenuMisuraRow In dt.Rows
                taMenuMisura.Insert1(r.IdMenuMisura, r.it, r.en, r.fr, r.pl, r.es, r.ru, r.vi, If(Not r.IsPswNull, r.Psw, 0L))
            Next
            tr.Commit()
        End Using
        connection.Close()

        Dim menus As DataSet.MenuMisuraDataTable = New DataSetTableAdapters.MenuMisura_TableAdapter().GetData()
        Assert.Equal({"Voltages", "Currents"}, menus.Select(Function(m) m.en).ToArray())
        Assert.Equal({1S, 2S}, menus.Select(Function(m) m.IdMenuMisura).ToArray())
        Assert.Equal("Dien ap", menus(0).vi)
        ' A NULL Psw in the driver table is stored as 0.
        Assert.Equal({0L, 3L}, menus.Select(Function(m) m.Psw).ToArray())
    End Sub

End Class

''' <summary>Start-up's Model calls on the shipped main database as it ships.</summary>
<Collection("Database")>
Public Class ShippedDatabaseTests
    Implements IClassFixture(Of ShippedDatabase)

    Public Sub New(db As ShippedDatabase)
        db.Use()
    End Sub

    <Fact>
    Public Sub StartUpCalls_ReturnData()
        Dim culture As String = Model.selectUtenteCultura()
        Assert.Equal("en", culture)
        Dim texts As Dictionary(Of String, String) = Model.selectDizionario2(culture)
        Assert.NotNull(texts)
        Assert.True(texts.Count > 0)
        ' The enumerator tables ship empty: an empty list is data, Nothing an error.
        Assert.NotNull(Model.selectMisuraEnumeratore(culture))
        Assert.NotNull(Model.selectParametroEnumeratore(culture))
        Assert.NotNull(Model.selectMenuParametroCkb(culture))
        Dim settings As Dictionary(Of Integer, Setting) = Model.selectImpostazioni()
        Assert.NotNull(settings)
        Assert.True(settings.ContainsKey(1) AndAlso settings.ContainsKey(5))
    End Sub

End Class
