' Maps rows of dbo.BPAM_RecTemplates to objects through LINQ to SQL column attributes, holding
' text columns, two binary image columns and a few bookkeeping columns. The setters only compare
' and assign: this class implements no notification interface and raises no events, so anything
' watching an instance must detect changes by comparing values itself. The Storage names let LINQ
' to SQL fill the private fields directly when it reads rows.
Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_RecTemplates")> _
Public Class BPAM_RecTemplate
    
    Private _CentralRecTemplatesID As Integer
    
    Private _UserID As Integer
    
    Private _ID As System.Nullable(Of Integer)
    
    Private _tName As String
    
    Private _tNotes As String
    
    Private _Disclaimer As String
    
    Private _Notes1 As String
    
    Private _Notes2 As String
    
    Private _Logo As System.Data.Linq.Binary
    
    Private _RecSheet As System.Data.Linq.Binary
    
    Private _DateModified As Date
    
    Private _UniqueRefLocal As System.Guid
    
    Private _IsActive As Boolean
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The identity is generated by the server, and AutoSync.Always reads it back into
    ''' _CentralRecTemplatesID after every insert and every update, not only after inserts.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecTemplatesID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true)>  _
    Public Property CentralRecTemplatesID() As Integer
        Get
            Return Me._CentralRecTemplatesID
        End Get
        Set
            ' The comparison guards only the assignment; since no event is raised, assigning an
            ' equal value or a different one has the same visible effect apart from the stored
            ' value.
            If ((Me._CentralRecTemplatesID = value)  _
                        = false) Then
                Me._CentralRecTemplatesID = value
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
    
    ''' <summary>
    ''' A nullable integer kept apart from the identity column; under Nullable Equals two Nothing
    ''' values compare equal, so that case skips the write.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int")>  _
    Public Property ID() As System.Nullable(Of Integer)
        Get
            Return Me._ID
        End Get
        Set
            If (Me._ID.Equals(value) = false) Then
                Me._ID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_tName", DbType:="VarChar(255)")>  _
    Public Property tName() As String
        Get
            Return Me._tName
        End Get
        Set
            If (String.Equals(Me._tName, value) = false) Then
                Me._tName = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Like Disclaimer, Notes1 and Notes2, this Text column uses UpdateCheck.Never because SQL
    ''' Server cannot compare Text values with =, so it is left out of concurrency checks on update.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_tNotes", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property tNotes() As String
        Get
            Return Me._tNotes
        End Get
        Set
            If (String.Equals(Me._tNotes, value) = false) Then
                Me._tNotes = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Disclaimer", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Disclaimer() As String
        Get
            Return Me._Disclaimer
        End Get
        Set
            If (String.Equals(Me._Disclaimer, value) = false) Then
                Me._Disclaimer = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Notes1", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Notes1() As String
        Get
            Return Me._Notes1
        End Get
        Set
            If (String.Equals(Me._Notes1, value) = false) Then
                Me._Notes1 = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Notes2", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Notes2() As String
        Get
            Return Me._Notes2
        End Get
        Set
            If (String.Equals(Me._Notes2, value) = false) Then
                Me._Notes2 = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This Image column is also left out of update checks; Object.Equals handles Nothing on either
    ''' side before deferring to Binary's own Equals, so Nothing over Nothing is skipped.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Logo", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Logo() As System.Data.Linq.Binary
        Get
            Return Me._Logo
        End Get
        Set
            If (Object.Equals(Me._Logo, value) = false) Then
                Me._Logo = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecSheet", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecSheet() As System.Data.Linq.Binary
        Get
            Return Me._RecSheet
        End Get
        Set
            If (Object.Equals(Me._RecSheet, value) = false) Then
                Me._RecSheet = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Non-nullable to match DateTime NOT NULL, so a new object holds Date's default until it is
    ''' assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL")>  _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set
            ' Date.Compare looks only at ticks and ignores Kind, so a local and a UTC value with
            ' the same ticks count as equal, and the stored value with its original Kind is kept.
            If (Date.Compare(Me._DateModified, value) <> 0) Then
                Me._DateModified = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL")>  _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            If ((Me._UniqueRefLocal = value)  _
                        = false) Then
                Me._UniqueRefLocal = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Non-nullable to match Bit NOT NULL, so a new object starts as False.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
    Public Property IsActive() As Boolean
        Get
            Return Me._IsActive
        End Get
        Set
            If ((Me._IsActive = value)  _
                        = false) Then
                Me._IsActive = value
            End If
        End Set
    End Property
End Class
