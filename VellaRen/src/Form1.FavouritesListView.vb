' Adds one list view field to the partial Form1 class.
Option Explicit On

Imports System.Threading
Imports System.Management
Imports System.Security.Permissions

Imports System.Security.Cryptography


Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this control's events, even after the field is
    ''' reassigned.
    ''' </summary>
    Public WithEvents FavouritesListView As System.Windows.Forms.ListView
End Class
