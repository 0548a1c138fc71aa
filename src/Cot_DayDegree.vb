' Maps one row of the dbo.Cot_DayDegree table for LINQ to SQL, keeping each column in a private
' field that the column attribute's Storage names. Every property setter uses the same pattern: it
' compares the incoming value with the stored field and, only on a real change, raises
' PropertyChanging, writes the field, then raises PropertyChanged with the property's name. A
' DataContext tracking this object receives the changing notification while the old value is still
' in place, so the order of those three steps matters. No column sets UpdateCheck and none is a
' version column, so updates use LINQ to SQL's default concurrency check.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Table(Name:="dbo.Cot_DayDegree")>  _
Public Class Cot_DayDegree
    Inherits Object
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One args object is shared by every instance and every setter, since the changing
    ''' notification carries an empty property name and never varies.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = new PropertyChangingEventArgs(String.Empty)
    
    Private _CentralConNDayDegreeID As Integer
    
    Private _CotNDayDegreeID As Integer
    
    Private _UserID As Integer
    
    Private _PaddockID As Integer
    
    Private _SampleDate As System.Nullable(Of Date)
    
    Private _DayDegree As Decimal
    
    Private _ModifiedDate As Date
    
    Private _InCropN As System.Nullable(Of Decimal)
    
    Private _IsActive As Boolean
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The identity primary key is filled by the database on insert, because IsDbGenerated keeps it
    ''' out of the INSERT, so a value assigned before insert is not stored.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralConNDayDegreeID", DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralConNDayDegreeID() As Integer
        Get
            Return Me._CentralConNDayDegreeID
        End Get
        Set
            ' The comparison comes first so that assigning the current value raises neither event;
            ' 5 over a stored 5 leaves listeners untouched.
            If ((Me._CentralConNDayDegreeID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralConNDayDegreeID = value
                Me.SendPropertyChanged("CentralConNDayDegreeID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CotNDayDegreeID", DbType:="Int NOT NULL")>  _
    Public Property CotNDayDegreeID() As Integer
        Get
            Return Me._CotNDayDegreeID
        End Get
        Set
            If ((Me._CotNDayDegreeID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CotNDayDegreeID = value
                Me.SendPropertyChanged("CotNDayDegreeID")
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockID", DbType:="Int NOT NULL")>  _
    Public Property PaddockID() As Integer
        Get
            Return Me._PaddockID
        End Get
        Set
            If ((Me._PaddockID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._PaddockID = value
                Me.SendPropertyChanged("PaddockID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Equals on a Nullable treats two Nothing values as equal, so clearing an already empty
    ''' SampleDate raises no events, while Nothing over a date does.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDate", DbType:="DateTime")>  _
    Public Property SampleDate() As System.Nullable(Of Date)
        Get
            Return Me._SampleDate
        End Get
        Set
            If (Me._SampleDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SampleDate = value
                Me.SendPropertyChanged("SampleDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal equality compares numeric value and ignores scale: with 1.5 stored, assigning 1.50
    ''' counts as no change and the field keeps 1.5.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DayDegree", DbType:="Decimal(18,2) NOT NULL")>  _
    Public Property DayDegree() As Decimal
        Get
            Return Me._DayDegree
        End Get
        Set
            If ((Me._DayDegree = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DayDegree = value
                Me.SendPropertyChanged("DayDegree")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ModifiedDate", DbType:="DateTime NOT NULL")>  _
    Public Property ModifiedDate() As Date
        Get
            Return Me._ModifiedDate
        End Get
        Set
            If ((Me._ModifiedDate = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ModifiedDate = value
                Me.SendPropertyChanged("ModifiedDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InCropN", DbType:="Decimal(18,2)")>  _
    Public Property InCropN() As System.Nullable(Of Decimal)
        Get
            Return Me._InCropN
        End Get
        Set
            ' The nullable comparison behaves as it does for SampleDate: Nothing to 12.5 raises
            ' both events, and Nothing to Nothing raises none.
            If (Me._InCropN.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._InCropN = value
                Me.SendPropertyChanged("InCropN")
            End If
        End Set
    End Property
    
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
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' This overridable hook runs before a field is written and always passes the shared empty
    ''' args, so handlers cannot tell which property is about to change.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' This runs after the field is written and builds fresh args with the name the setter passes,
    ''' so each setter's string must equal its property name for bound listeners to match it.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, new PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
