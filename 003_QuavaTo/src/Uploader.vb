Imports log4net
Imports System.Reflection

Public Class Uploader

    ''' <summary>
    ''' One shared logger per type, named after this class for log4net output.
    ''' </summary>
    Private Shared _log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)


End Class
