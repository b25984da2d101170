Imports System.Data.OleDb
Module Globals

    ''' <summary>
    ''' It starts as Mode.Default, the zero value, until assigned.
    ''' </summary>
    Public CurrentMode As Mode
    Public Connection As OleDbConnection
    Private resources As System.Resources.ResourceManager

    Public Enum Mode As Integer
        [Default] = 0
        Alternate = 1
    End Enum

End Module
