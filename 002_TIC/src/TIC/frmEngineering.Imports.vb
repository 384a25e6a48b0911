Option Strict On
Option Explicit On

Imports System.IO.File
Imports System.Threading
Imports TIC.CypressSemiconductor
Imports TIC.CypressSemiconductor.CyConst
Imports TIC.CypressSemiconductor.CyUSB
Imports TIC.CypressSemiconductor.CyUSB.CyControlEndPoint
Imports TicThreading


Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

End Class
End Namespace
