-- Driver database (Repository\Download\device.db): the DRVEXPR_* tables the driver import reads. The driver
-- package (driver.zip) brings a filled device.db that replaces this empty one.
CREATE TABLE DRVEXPR_Comando (
  IdModelloComando INTEGER, IdFamiglia INTEGER, CodiceModello TEXT, IdModello INTEGER, IdComando INTEGER,
  IdIndirizzoComando INTEGER, IndirizzoModbus TEXT, Valore INTEGER, IdDizionario TEXT, Classe TEXT, it TEXT,
  en TEXT, fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT, Psw INTEGER);
CREATE TABLE DRVEXPR_Dizionario2 (
  IdDizionario TEXT, Classe TEXT, it TEXT, en TEXT, fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT);
CREATE TABLE DRVEXPR_Elenco (
  IdElenco TEXT, Classe TEXT, it TEXT, en TEXT, fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT,
  Posizione INTEGER);
CREATE TABLE DRVEXPR_EnumeratoreImmagine (
  IdIndicatore INTEGER, Value INTEGER, ImageUrl TEXT, DescrizioneCustom TEXT);
CREATE TABLE DRVEXPR_MenuMisura (
  IdMenuMisura INTEGER, it TEXT, en TEXT, fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT, Psw INTEGER);
CREATE TABLE DRVEXPR_MenuParametro (
  IdFamiglia INTEGER, CodiceModello TEXT, IdModello INTEGER, Codice TEXT, it TEXT, en TEXT, fr TEXT, pl TEXT,
  es TEXT, ru TEXT, vi TEXT, Gruppo INTEGER, Id TEXT);
CREATE TABLE DRVEXPR_MenuParametroCkb (
  IdMenuParametroCkb INTEGER, bit INTEGER, it TEXT, en TEXT, fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT);
CREATE TABLE DRVEXPR_MenuParametroSottomenu (
  IdFamiglia INTEGER, CodiceModello TEXT, IdModello INTEGER, Codice TEXT, SottoCodice TEXT, it TEXT, en TEXT,
  fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT, Id TEXT);
CREATE TABLE DRVEXPR_Misura (
  IdModelloMisura INTEGER, IdFamiglia INTEGER, CodiceModello TEXT, IdModello INTEGER, IdMenuMisura INTEGER,
  IndicatoreDefault TEXT, IdMisura INTEGER, UM TEXT, Log BIT, Tipo TEXT, Indicatori TEXT,
  FSIndicatore INTEGER, Scalabile BIT, TipoArmonica TEXT, IndiceArmonica INTEGER, FaseArmonica INTEGER,
  IdIndirizzo INTEGER, IdMisuraMin INTEGER, IdMisuraMax INTEGER, IdMisuraAvg INTEGER, IndirizzoModbus TEXT,
  Lunghezza INTEGER, Formato TEXT, Accesso TEXT, Scala INTEGER, IdMisuraEnumeratore INTEGER,
  Precisione INTEGER, Mask TEXT, IdDizionario TEXT, Classe TEXT, it TEXT, en TEXT, fr TEXT, pl TEXT, es TEXT,
  ru TEXT, vi TEXT, IDDizionarioBreve TEXT, ClasseBreve TEXT, itBreve TEXT, enBreve TEXT, frBreve TEXT,
  plBreve TEXT, esBreve TEXT, ruBreve TEXT, viBreve TEXT);
CREATE TABLE DRVEXPR_MisuraEnumeratore (
  IdMisuraEnumeratore INTEGER, Valore INTEGER, IdDizionario TEXT, Classe TEXT, it TEXT, en TEXT, fr TEXT,
  pl TEXT, es TEXT, ru TEXT, vi TEXT);
CREATE TABLE DRVEXPR_Modello (
  IdModello INTEGER, CodiceModello TEXT, RevisioneDa INTEGER, RevisioneA INTEGER, IdFamiglia INTEGER,
  NomeFamiglia TEXT, IdDizionario TEXT, PuntatoreEventi TEXT, ContatoriEventi TEXT, ComandoReboot TEXT,
  ValoreReboot INTEGER, DownloadEventi INTEGER, IndirizzoModbusParametro TEXT, Codice TEXT,
  FunzioneLettura INTEGER, EventiMax TEXT, EventiLength TEXT, IRPort INTEGER, IdComandoResetEventi INTEGER,
  IndirizzoAbilitazioneAreaMemoriaModem TEXT, ValoreAbilitazioneAreaMemoriaModem INTEGER,
  IndirizzoSelezioneAreaMemoriaModem TEXT, ValoreSelezioneAreaMemoriaModem INTEGER, FwUpdateParametri TEXT,
  IdTabellaConfigurazione INTEGER, it TEXT, en TEXT, fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT,
  IndirizzoMemoriaConfigurazione TEXT, PswEn TEXT, PswUser TEXT, PswAdv TEXT, CCPosPayload INTEGER,
  FCPosPayload INTEGER, CustomerCode INTEGER, CodiceFamiglia INTEGER, IdModelloMisuraParAuth TEXT);
CREATE TABLE DRVEXPR_ModelloMisuraOffline (
  IdModello INTEGER, IdMisura INTEGER, IndiceMisura INTEGER, Tipo INTEGER);
CREATE TABLE DRVEXPR_PaginaIndicatore (
  Id INTEGER, IdScenario INTEGER, NomeFamiglia TEXT, CodiceModello TEXT, IdModello INTEGER, it TEXT, en TEXT,
  fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT, DescrizionePagina TEXT, TipoIndicatore TEXT, IdPagina INTEGER,
  IdMisura INTEGER, IdDispositivo INTEGER, X INTEGER, Y INTEGER, MostraUDM INTEGER,
  MostraDescrizione INTEGER, MostraHiLow INTEGER, CustomDescrizione TEXT, CustomMax INTEGER,
  CustomMin INTEGER, Comando TEXT, Parametro TEXT, CustomUM TEXT, ColoreBackground TEXT, UrlImmagine TEXT,
  Larghezza INTEGER, Altezza INTEGER, ColoreForeground TEXT, DimensioneFont INTEGER, SpessoreBordo INTEGER,
  CustomValoreNominale INTEGER, [Z-order] INTEGER, IdLog INTEGER, IdCampoCalcolato INTEGER, IdGrafico INTEGER,
  GraficoIntervallo INTEGER, TipoArmoniche TEXT, Dimensione INTEGER, Trasparenza REAL, Url TEXT,
  Latitudine REAL, Longitudine REAL, Zoom INTEGER, IsDelta INTEGER, IdFont INTEGER, GraficoUM INTEGER,
  Passo REAL);
CREATE TABLE DRVEXPR_Parametro (
  IdModelloParametro INTEGER, IdFamiglia INTEGER, CodiceModello TEXT, IdModello INTEGER,
  IdMenuParametro INTEGER, IdMenuParametroCkb INTEGER, IdParametro INTEGER, UM TEXT, Tipo TEXT,
  IdIndirizzoParametro INTEGER, CodiceParametro TEXT, IndirizzoModbus TEXT, Lunghezza INTEGER, Formato TEXT,
  IdParametroEnumeratore INTEGER, Scala INTEGER, ValoreMin INTEGER, ValoreMax INTEGER, ValoreDefault TEXT,
  LivelloAccesso TEXT, Indirizzo TEXT, FunzioneScrittura INTEGER, Mask TEXT, IdDizionario TEXT, Classe TEXT,
  it TEXT, en TEXT, fr TEXT, pl TEXT, es TEXT, ru TEXT, vi TEXT, Psw INTEGER);
CREATE TABLE DRVEXPR_ParametroEnumeratore (
  IdParametroEnumeratore INTEGER, Valore INTEGER, IdDizionario TEXT, Classe TEXT, it TEXT, en TEXT, fr TEXT,
  pl TEXT, es TEXT, ru TEXT, vi TEXT);
CREATE TABLE DRVEXPR_TabellaConfigurazione (
  IdTabellaConfigurazione INTEGER, IdConfigurazione TEXT, Len INTEGER, IndirizzoModbus TEXT);
