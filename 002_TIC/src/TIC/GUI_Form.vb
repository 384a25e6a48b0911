#Region " Imports "

Imports TicControlLibrary
Imports TicThreading
Imports System.IO.Ports
Imports TIC.Init
Imports TIC.Live_Viewer
Imports TIC.LangSettings


#End Region


Namespace TIC
    Partial Public Class gui
        Inherits System.Windows.Forms.Form

#Region " Components "


#End Region


    End Class ' gui
End Namespace
