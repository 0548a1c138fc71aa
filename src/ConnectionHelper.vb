' Returns the connection string for the Aggregation data, taking the configured "Aggregation"
' entry when present and otherwise the one a new AggregationDataContext reports.
Option Explicit On
Option Strict On

Imports System.Configuration

''' <summary>
''' ConnectionHelper class for Aggregation.Linq
''' </summary>
''' <remarks></remarks>
Public Class ConnectionHelper

#Region "Properties"

    Public Shared ReadOnly Property AggregationConnection() As String
        Get
            ' The indexer yields Nothing when no entry has this name, which selects the fallback.
            Dim connectionStringSettings As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Aggregation")
            If (connectionStringSettings Is Nothing) Then
                ' The data context is built only to read its connection string.
                Dim dataContext As New AggregationDataContext()
                Return dataContext.Connection.ConnectionString
            Else
                Return connectionStringSettings.ConnectionString
            End If
        End Get
    End Property


#End Region

End Class
