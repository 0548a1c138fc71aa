' Maps rows of dbo.BPAM_Reg_Recommendations for LINQ to SQL as a user ID paired with a key string
' and a value string. This class implements neither change-notification interface. LINQ to SQL
' must therefore keep an original copy of each tracked object to detect edits, and the equality
' checks in the setters only skip redundant writes.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_Reg_Recommendations")>  _
Public Class BPAM_Reg_Recommendation
    
    Private _CentralReg_RecommendationsID As Integer
    
    Private _UserID As Integer
    
    Private _RegKey As String
    
    Private _RegValue As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' No column here is marked as the primary key. AutoSync.Always re-reads this
    ''' database-generated value after both inserts and updates.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralReg_RecommendationsID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true)>  _
    Public Property CentralReg_RecommendationsID() As Integer
        Get
            Return Me._CentralReg_RecommendationsID
        End Get
        Set
            If ((Me._CentralReg_RecommendationsID = value)  _
                        = false) Then
                Me._CentralReg_RecommendationsID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then
                Me._UserID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RegKey", DbType:="VarChar(255)")>  _
    Public Property RegKey() As String
        Get
            Return Me._RegKey
        End Get
        Set
            If (String.Equals(Me._RegKey, value) = false) Then
                Me._RegKey = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UpdateCheck.Never leaves this Text column out of the optimistic-concurrency comparison,
    ''' since SQL Server cannot compare Text values for equality.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RegValue", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RegValue() As String
        Get
            Return Me._RegValue
        End Get
        Set
            If (String.Equals(Me._RegValue, value) = false) Then
                Me._RegValue = value
            End If
        End Set
    End Property
End Class
