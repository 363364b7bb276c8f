Imports System.Collections.ObjectModel
Imports QuavaTo

''' <summary>
''' The Model functions that build Measure and MeasureOffline lists, on a copy of the
''' shipped database with a device whose measures stand at the model level (101) and at the
''' family level (102), each field with its own value.
''' </summary>
<Collection("Database")>
Public Class MeasureDatabaseTests
    Implements IClassFixture(Of ShippedDatabase)

    ''' <summary>
    ''' xUnit builds the class anew for each test, so every test starts from these rows. The five
    ''' tables are emptied. Then come model 1 of family 7 with read function 4, channel 1 with
    ''' protocol 3, and device 1 at node 5 on that channel. Measure 101 is tied to the model and
    ''' measure 102 to the family, and there are three offline rows.
    ''' </summary>
    Public Sub New(db As ShippedDatabase)
        db.Use()
        ' The statements run in the order given; the deletes go first to clear rows left by other
        ' tests on the shared copy.
        ShippedDatabase.Exec(db.MainPath,
            "DELETE FROM Modello", "DELETE FROM Canale", "DELETE FROM Dispositivo", "DELETE FROM Misura", "DELETE FROM ModelloMisuraOffline",
            "INSERT INTO Modello (IdModello, CodiceModello, IdFamiglia, FunzioneLettura, en) VALUES (1, 'M1', 7, 4, 'Model one')",
            "INSERT INTO Canale (IdCanale, Stato, Descrizione, ProtocolloModbus) VALUES (1, 1, 'Bench', 3)",
            "INSERT INTO Dispositivo (IdDispositivo, IdModello, IdCanale, Stato, Descrizione, IndirizzoNodo) VALUES (1, 1, 1, 1, 'Genset', 5)",
            "INSERT INTO Misura (IdModelloMisura, IdModello, IdMisura, IdIndirizzo, IndirizzoModbus, Lunghezza, Formato, Accesso, Scalabile, Scala, Mask, Precisione, IdMenuMisura, IndicatoreDefault, FSIndicatore, en, enBreve, UM, Log, IndiceArmonica) " &
                "VALUES (1, 1, 101, 11, '0x0100', 2, 'U32', 'R', 1, 10, 'FF00', 2, 3, 'A', 500, 'Voltage L1', 'V1', 'V', 1, 0)",
            "INSERT INTO Misura (IdModelloMisura, IdFamiglia, IdMisura, IdIndirizzo, IndirizzoModbus, Lunghezza, Formato, Accesso, Scalabile, Scala, Mask, Precisione, IdMenuMisura, en, enBreve, UM, IdMisuraEnumeratore, Log, IndiceArmonica) " &
                "VALUES (2, 7, 102, 12, '0x0200', 1, 'S16', 'RW', 0, 100, '00FF', 1, 4, 'Current L1', 'I1', 'A', 6, 1, 0)",
            "INSERT INTO ModelloMisuraOffline (IdModello, IdMisura, IndiceMisura, Tipo) VALUES (1, 101, 0, 1), (1, 102, 1, 1), (1, 101, 2, 2)")
    End Sub

    <Fact>
    Public Sub SelectMisuraAll_BuildsEachMeasureFromItsLevel()
        ' Device 1 yields both measures, each found through its own level: 101 by IdModello, 102
        ' by the model's IdFamiglia 7.
        Dim measures As ObservableCollection(Of Measure) = Model.selectMisuraAll(1, "en")
        Assert.Equal({"Current L1", "Voltage L1"}, measures.Select(Function(m) m.Descrizione).ToArray())

        Dim v As Measure = measures(1)
        ' Device and channel fields: the node address 5 comes from Dispositivo, protocol 3 from
        ' Canale.
        Assert.Equal(1L, v.IdDispositivo)
        Assert.Equal(5L, v.IndirizzoNodo)
        Assert.Equal(3L, v.ProtocolloModbus)
        Assert.Equal(11L, v.IdIndirizzo)
        Assert.Equal(101L, v.IdMisura)
        Assert.Equal("0x0100", v.IndirizzoModbus)
        Assert.Equal(2S, v.Lunghezza)
        Assert.Equal("U32", v.Formato)
        Assert.Equal("R", v.Accesso)
        ' The five columns between Accesso and IdMenuMisura, each in its own field.
        Assert.Equal(10L, v.Scala)
        Assert.Equal(CByte(1), v.Scalabile)
        Assert.Equal("FF00", v.Mask)
        Assert.Equal(4S, v.FunzioneLettura)     ' the model's read function
        Assert.Equal(2S, v.Precisione)
        Assert.Equal(3S, v.IdMenuMisura)
        Assert.Equal("A", v.IndicatoreDefault)
        Assert.Equal(500L, v.FsIndicatore)
        Assert.Equal("V1", v.DescrizioneBreve)
        Assert.Equal("V", v.UM)
        ' Row 101 sets no IdMisuraEnumeratore, so the field stays Nothing.
        Assert.Null(v.IdMisuraEnumeratore)

        Dim c As Measure = measures(0)
        ' The family-level row's values all differ from 101's, so a column read into the wrong
        ' field, or from the other row, would fail here.
        Assert.Equal({100L, 0L}, {c.Scala.Value, CLng(c.Scalabile)})
        Assert.Equal("00FF", c.Mask)
        Assert.Equal(1S, c.Precisione)
        Assert.Equal(6L, c.IdMisuraEnumeratore)
    End Sub

    <Fact>
    Public Sub SelectMisura_ReadsTheSameFieldsForOneMeasure()
        ' Device 1 and measure 102: the family-level row, reached by the single-measure path.
        Dim c As Measure = Model.selectMisura(1, 102, "en")
        Assert.Equal("Current L1", c.Descrizione)
        Assert.Equal(102L, c.IdMisura)
        Assert.Equal(100L, c.Scala)
        Assert.Equal(CByte(0), c.Scalabile)
        Assert.Equal("00FF", c.Mask)
        ' 4 is the model's read function, even though this measure row hangs off the family.
        Assert.Equal(4S, c.FunzioneLettura)
        Assert.Equal(1S, c.Precisione)
        Assert.Equal(4S, c.IdMenuMisura)
        ' A is this measure's unit.
        Assert.Equal("A", c.UM)
    End Sub

    <Fact>
    Public Sub SelectMisureOfflineByTipo_ListsTheLoggedMeasuresOfThatType()
        ' Type 1 matches the offline rows (101, 0) and (102, 1); the type-2 row (101, 2) is left
        ' out.
        Dim offline As ObservableCollection(Of MeasureOffline) = Model.selectMisureOfflineByTipo(1, 1, "en")
        Assert.Equal(2, offline.Count)
        Dim v As MeasureOffline = offline.Single(Function(m) m.IdMisura = 101)
        ' Type 1 is the average: its text says so.
        Assert.Equal("Voltage L1 (AVG)", v.Descrizione)
        ' The index comes from the offline row; the format, scale, mask, precision, length and
        ' unit come from measure 101's row.
        Assert.Equal(0L, v.IndiceMisura)
        Assert.Equal(1L, v.Tipo)
        Assert.Equal("U32", v.Formato)
        Assert.Equal(10L, v.Scala)
        Assert.Equal("FF00", v.Mask)
        Assert.Equal(2S, v.Precisione)
        Assert.Equal(2S, v.Lunghezza)
        Assert.Equal("V", v.UM)
        Assert.Equal("Current L1 (AVG)", offline.Single(Function(m) m.IdMisura = 102).Descrizione)

        Dim maxima As ObservableCollection(Of MeasureOffline) = Model.selectMisureOfflineByTipo(1, 2, "en")
        ' Type 2 is the maximum: the description takes (MAX), and the index is 2, from its offline
        ' row.
        Assert.Equal("Voltage L1 (MAX)", maxima.Single().Descrizione)
        Assert.Equal(2L, maxima.Single().IndiceMisura)
    End Sub

End Class
