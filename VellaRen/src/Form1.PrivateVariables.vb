Option Strict Off
Option Explicit On

Imports System.Drawing.Font
Imports System.Drawing.SystemIcons
Imports System.Drawing.Color
Imports System.Drawing.Point
Imports Microsoft.VisualBasic
Imports System.Runtime.CompilerServices
Imports System.Deployment.Application
Imports System.Deployment.Internal.CodeSigning

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "private varraibles"


#End Region

End Class
