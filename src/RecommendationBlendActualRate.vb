' Maps one row of dbo.RecommendationBlendActualRate to an object for LINQ to SQL, carrying several
' integer identifiers, a floating-point rate, a selection flag and a database row version. Each
' property setter compares the new value with its backing field and, only on a real change, raises
' PropertyChanging, writes the field, then raises PropertyChanged with the property name. The two
' protected Send methods are the only place these notifications leave the object, so a change
' tracker sees each edit as a before and after pair.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

''' <summary>
''' Each column-mapped property below names its backing field through Storage, so LINQ to SQL writes
''' loaded rows straight into the fields rather than through the setters and raises no events while
''' materializing.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.RecommendationBlendActualRate")>  _
Public Class RecommendationBlendActualRate
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared argument object is reused for every PropertyChanging event, so each notification
    ''' carries an empty property name and allocates nothing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _CentralRecommendationBlendActualRateID As Integer
    
    Private _UserID As Integer
    
    Private _RecommendationBlendActualRateID As Integer
    
    Private _RecommendationBlendActualID As Integer
    
    Private _RecommendationEvaluationID As Integer
    
    Private _Rate As Double
    
    Private _UpdateVer As System.Data.Linq.Binary
    
    Private _Selected As Boolean
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Every field starts at its default: the keys and Rate are 0, Selected is False and UpdateVer
    ''' is Nothing until a row is loaded or values are assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' This primary key has no IDENTITY or IsDbGenerated setting, so the database never fills it
    ''' and it must be set before an insert; UpdateCheck.Never keeps it, like every column here, out
    ''' of the concurrency check.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecommendationBlendActualRateID", DbType:="Int NOT NULL", IsPrimaryKey:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralRecommendationBlendActualRateID() As Integer
        Get
            Return Me._CentralRecommendationBlendActualRateID
        End Get
        Set
            ' Assigning the value the field already holds raises no events and does not mark the
            ' entity as changed.
            If ((Me._CentralRecommendationBlendActualRateID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralRecommendationBlendActualRateID = value
                Me.SendPropertyChanged("CentralRecommendationBlendActualRateID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationBlendActualRateID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecommendationBlendActualRateID() As Integer
        Get
            Return Me._RecommendationBlendActualRateID
        End Get
        Set
            If ((Me._RecommendationBlendActualRateID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationBlendActualRateID = value
                Me.SendPropertyChanged("RecommendationBlendActualRateID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationBlendActualID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecommendationBlendActualID() As Integer
        Get
            Return Me._RecommendationBlendActualID
        End Get
        Set
            If ((Me._RecommendationBlendActualID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationBlendActualID = value
                Me.SendPropertyChanged("RecommendationBlendActualID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RecommendationEvaluationID() As Integer
        Get
            Return Me._RecommendationEvaluationID
        End Get
        Set
            If ((Me._RecommendationEvaluationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationEvaluationID = value
                Me.SendPropertyChanged("RecommendationEvaluationID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rate", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Rate() As Double
        Get
            Return Me._Rate
        End Get
        Set
            ' For Double, NaN never equals itself, so assigning NaN when the field already holds
            ' NaN still raises both events.
            If ((Me._Rate = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Rate = value
                Me.SendPropertyChanged("Rate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database generates this row version, AutoSync.Always reloads it after each insert and
    ''' update, and IsVersion makes it the value compared on submit to detect a concurrent edit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            ' Object.Equals is used because Binary is a reference type: two Nothing values count
            ' as equal, and otherwise Binary's own equality decides, so reloading an identical
            ' version raises no events.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Selected", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Selected() As Boolean
        Get
            Return Me._Selected
        End Get
        Set
            If ((Me._Selected = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Selected = value
                Me.SendPropertyChanged("Selected")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Nothing check on the event's hidden backing field skips raising when no handler, such as
    ''' a DataContext change tracker, is attached; being Overridable lets a subclass change how
    ''' notifications go out.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Raised after the field is written, with a new argument naming the property, unlike the
    ''' changing event, which always sends the shared empty argument.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
