Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
#Region "KCritPathPhotoRetrieve"
        
#End Region
        
#Region "ImageRetrive"
        
#End Region
        
#Region "SelectGlobalBudget"
        
#End Region

#Region "rUOM"
        
#End Region

#Region "UOMConversion"
        
#End Region

#Region "ChartMessage"
        
#End Region

#Region "KAlertMessage"
        
#End Region

#Region "bSize"
        
#End Region

#Region "BSupplierCosting"
        
#End Region

#Region "SupplierCosting"
        
#End Region

#Region "bColor"
        
#End Region

#Region "bPreCosting"
        
#End Region

#Region "Sample Tran"
        
#End Region

#Region "Crystal report"
        
#End Region

    End Class
    
End Namespace
