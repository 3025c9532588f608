' Declares two public image-list fields that belong to the main form class.
#Region "Imports"

Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports IsstSecurity
Imports ADODB
Imports IsstControls.CollectionControls
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "System"

    ''' <summary>
    ''' WithEvents lets frmMain methods handle these lists' events through Handles clauses.
    ''' </summary>
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Public WithEvents imgHelp As System.Windows.Forms.ImageList

#End Region

End Class
