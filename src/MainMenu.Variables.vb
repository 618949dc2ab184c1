Imports System
Imports System.Drawing
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Data.OleDb

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form
	#Region "08 Personal Property Variables"
    #End Region
	#Region "09 Affiliations Variables"
    #End Region
	#Region "10 Insurance Variables"
    #End Region
	#Region "11  Legal Information Variables"
	#End Region	
	#Region "15 Debts and Liabilities"
    #Region "15-01 Account Contracts"
    #End Region
    #End Region
	#Region "16 Income Information Variables"
    #End Region
	#Region "17 Life Insurance Expenses Variables"
    #End Region
	#Region "18 Investments"
	#End Region	
	#Region "66-DelProWiZ"
	#End Region	
    #Region "67--Child Care Details"
    #End Region
    #Region "Menu 20-Trusts"
    #End Region
End Class
