' Holds one shared DAO engine and one Excel global object, created when the module is first used.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports AO = Microsoft.Office.Interop
Module UpgradeSupport

    ''' <summary>
    ''' Friend fields, so all code in this assembly shares these instances rather than creating its
    ''' own.
    ''' </summary>
    Friend DAODBEngine_definst As DAO.DBEngine = New DAO.DBEngineClass()
    Friend ExcelGlobal_definst As Microsoft.Office.Interop.Excel.Global = New Microsoft.Office.Interop.Excel.GlobalClass()

End Module
