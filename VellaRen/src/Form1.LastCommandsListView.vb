' Declares one ListView field for the Form1 partial class.
Imports System.Data.OleDb
Imports System.Deployment.Application
Imports System.Management



Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Designer Auto-Generated Forms"

    ''' <summary>
    ''' WithEvents lets Form1 methods handle this list view's events through Handles clauses.
    ''' </summary>
    Public WithEvents LastCommandsListView As System.Windows.Forms.ListView

#End Region
End Class
