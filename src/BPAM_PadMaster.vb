' Maps each row of dbo.BPAM_PadMaster to an object through LINQ to SQL attributes, and reports
' every real change to a property to anyone listening. Every setter follows the same sequence:
' compare the incoming value with the stored field, and only when they differ raise
' PropertyChanging, write the field, then raise PropertyChanged with the property's name. Because
' the class implements INotifyPropertyChanging, LINQ to SQL's change tracker can learn of edits
' from that first event instead of comparing values later. The Storage names in the column
' attributes point LINQ to SQL at the private fields, so rows loaded from the database fill the
' fields directly without raising any events.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_PadMaster")> _
Public Class BPAM_PadMaster
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name is passed for every PropertyChanging event,
    ''' so handlers of that event cannot tell which property is about to change; only
    ''' PropertyChanged carries the name.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Holds Integer's default of 0 on a new object until the database's identity value is synced
    ''' back after an insert.
    ''' </summary>
    Private _CentralPadMasterID As Integer
    
    Private _UserID As Integer
    
    Private _ClientFileName As String
    
    Private _pad_Number As Integer
    
    Private _Farm_ID As System.Nullable(Of Integer)
    
    Private _pad_Name As String
    
    Private _Area As System.Nullable(Of Double)
    
    Private _Soil As String
    
    Private _pExclude As System.Nullable(Of Boolean)
    
    Private _pSort As System.Nullable(Of Integer)
    
    Private _pNotes As String
    
    Private _RainID As System.Nullable(Of Integer)
    
    Private _ProdSysID As System.Nullable(Of Integer)
    
    Private _ArableArea As System.Nullable(Of Double)
    
    Private _DateModified As System.Nullable(Of Date)
    
    Private _UniqueRefLocal As System.Nullable(Of System.Guid)
    
    Private _IsActive As Boolean
    
    Private _ClientFileNameGUID As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The key is generated by the server, so LINQ to SQL leaves it out of the INSERT and, because
    ''' of AutoSync.OnInsert, reads the new identity back into _CentralPadMasterID once the insert
    ''' completes.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralPadMasterID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralPadMasterID() As Integer
        Get
            Return Me._CentralPadMasterID
        End Get
        Set
            ' Assigning the same number again does nothing and raises no events, so re-binding an
            ' unchanged value does not mark the entity as modified.
            If ((Me._CentralPadMasterID = value)  _
                        = false) Then
                ' PropertyChanging must come before the field is overwritten, so a listener that
                ' reads the property while handling it still sees the old value; raising it after
                ' the assignment would show the new one.
                Me.SendPropertyChanging
                Me._CentralPadMasterID = value
                Me.SendPropertyChanged("CentralPadMasterID")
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
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="VarChar(100)")>  _
    Public Property ClientFileName() As String
        Get
            Return Me._ClientFileName
        End Get
        Set
            ' The shared String.Equals accepts Nothing on either side, but Nothing and "" count as
            ' different, so replacing Nothing with "" still raises both events.
            If (String.Equals(Me._ClientFileName, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileName = value
                Me.SendPropertyChanged("ClientFileName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_pad_Number", DbType:="Int NOT NULL")>  _
    Public Property pad_Number() As Integer
        Get
            Return Me._pad_Number
        End Get
        Set
            If ((Me._pad_Number = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._pad_Number = value
                Me.SendPropertyChanged("pad_Number")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Farm_ID", DbType:="Int")>  _
    Public Property Farm_ID() As System.Nullable(Of Integer)
        Get
            Return Me._Farm_ID
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and Nothing versus any number as
            ' different, so setting Farm_ID from Nothing to 0 raises both events while Nothing to
            ' Nothing stays silent.
            If (Me._Farm_ID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Farm_ID = value
                Me.SendPropertyChanged("Farm_ID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_pad_Name", DbType:="NVarChar(100)")>  _
    Public Property pad_Name() As String
        Get
            Return Me._pad_Name
        End Get
        Set
            If (String.Equals(Me._pad_Name, value) = false) Then
                Me.SendPropertyChanging
                Me._pad_Name = value
                Me.SendPropertyChanged("pad_Name")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Area", DbType:="Float")>  _
    Public Property Area() As System.Nullable(Of Double)
        Get
            Return Me._Area
        End Get
        Set
            ' Double Equals compares exact values with no tolerance, so setting 2.5 over 2.5 is
            ' silent while any tiny difference raises both events; NaN counts as equal to NaN
            ' here.
            If (Me._Area.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Area = value
                Me.SendPropertyChanged("Area")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Soil", DbType:="NVarChar(255)")>  _
    Public Property Soil() As String
        Get
            Return Me._Soil
        End Get
        Set
            If (String.Equals(Me._Soil, value) = false) Then
                Me.SendPropertyChanging
                Me._Soil = value
                Me.SendPropertyChanged("Soil")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A nullable Boolean gives three states, True, False and Nothing, for a Bit column that allows
    ''' NULL; a move between any two of them raises events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_pExclude", DbType:="Bit")>  _
    Public Property pExclude() As System.Nullable(Of Boolean)
        Get
            Return Me._pExclude
        End Get
        Set
            If (Me._pExclude.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._pExclude = value
                Me.SendPropertyChanged("pExclude")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_pSort", DbType:="Int")>  _
    Public Property pSort() As System.Nullable(Of Integer)
        Get
            Return Me._pSort
        End Get
        Set
            If (Me._pSort.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._pSort = value
                Me.SendPropertyChanged("pSort")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UpdateCheck.Never keeps this NText column out of the optimistic concurrency comparison that
    ''' LINQ to SQL adds to UPDATE statements, since SQL Server cannot compare NText values with =.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_pNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property pNotes() As String
        Get
            Return Me._pNotes
        End Get
        Set
            If (String.Equals(Me._pNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._pNotes = value
                Me.SendPropertyChanged("pNotes")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RainID", DbType:="Int")>  _
    Public Property RainID() As System.Nullable(Of Integer)
        Get
            Return Me._RainID
        End Get
        Set
            If (Me._RainID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RainID = value
                Me.SendPropertyChanged("RainID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ProdSysID", DbType:="Int")>  _
    Public Property ProdSysID() As System.Nullable(Of Integer)
        Get
            Return Me._ProdSysID
        End Get
        Set
            If (Me._ProdSysID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ProdSysID = value
                Me.SendPropertyChanged("ProdSysID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ArableArea", DbType:="Float")>  _
    Public Property ArableArea() As System.Nullable(Of Double)
        Get
            Return Me._ArableArea
        End Get
        Set
            If (Me._ArableArea.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ArableArea = value
                Me.SendPropertyChanged("ArableArea")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime")>  _
    Public Property DateModified() As System.Nullable(Of Date)
        Get
            Return Me._DateModified
        End Get
        Set
            If (Me._DateModified.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier")>  _
    Public Property UniqueRefLocal() As System.Nullable(Of System.Guid)
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            If (Me._UniqueRefLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Non-nullable to match Bit NOT NULL, so a new object starts as False until set.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
    Public Property IsActive() As Boolean
        Get
            Return Me._IsActive
        End Get
        Set
            If ((Me._IsActive = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._IsActive = value
                Me.SendPropertyChanged("IsActive")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")>  _
    Public Property ClientFileNameGUID() As String
        Get
            Return Me._ClientFileNameGUID
        End Get
        Set
            If (String.Equals(Me._ClientFileNameGUID, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileNameGUID = value
                Me.SendPropertyChanged("ClientFileNameGUID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raised with the shared empty-named arguments before each field write; see
    ''' emptyChangingEventArgs.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable so a derived class can hook in; PropertyChangingEvent is the hidden field that
    ''' VB generates for the event, and the check skips raising it when nobody has subscribed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Allocates a fresh PropertyChangedEventArgs on each call, carrying the literal name the
    ''' setter passes; nothing checks that name against the real properties, so a misspelled string
    ''' would reach listeners as it is.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
