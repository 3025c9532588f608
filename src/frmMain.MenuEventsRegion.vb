Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.Net.Mail
Imports System
Imports System.Drawing.Color
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Menu Events"

   


#End Region

End Class
