Imports System.Xml.XPath

Partial Public Class frmScorekeeper

#Region "Declarations"

  Inherits System.Windows.Forms.Form

#End Region

#Region "Windows Form Designer generated code "

#End Region


End Class
