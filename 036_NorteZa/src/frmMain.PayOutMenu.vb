' Declares the mnuPayOutDescriptions menu item on frmMain; WithEvents lets methods attach through
' Handles clauses.
Imports ADODB.DataTypeEnum
Imports System.IO.File

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuPayOutDescriptions As System.Windows.Forms.MenuItem
End Class
