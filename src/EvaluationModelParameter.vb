' Maps one row of dbo.EvaluationModelParameter for LINQ to SQL: a named set of nutrient costs,
' price, interest, loan and overhead figures, plus owner, grade, flags and timestamps. Each setter
' compares the new value with its field and, only when they differ, raises PropertyChanging,
' writes the field and raises PropertyChanged, so a tracking DataContext sees the old value before
' it is replaced. The string SearchKey is the mapped primary key, and the identity column is only
' database-generated. Every column opts out of per-column update checks, which leaves the
' rowversion column UpdateVer as the concurrency token. The identity column and UpdateVer are read
' back from the database after submits.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Table(Name:="dbo.EvaluationModelParameter")>  _
Public Class EvaluationModelParameter
    Inherits Object
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' The changing event never names a property, so one empty-named args instance is reused for
    ''' every notification instead of allocating one per change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = new PropertyChangingEventArgs(String.Empty)
    
    Private _CentralEvaluationModelParameterID As Integer
    
    Private _UserID As Integer
    
    Private _EvaluationModelParameterID As System.Nullable(Of Integer)
    
    Private _EvaluationModelParameterName As String
    
    Private _NkgCost As Double
    
    Private _PkgCost As Double
    
    Private _KkgCost As Double
    
    Private _Price As Double
    
    Private _InterestRate As Double
    
    Private _LoanMonths As Double
    
    Private _OverheadCosts As Double
    
    Private _SummerRain As Boolean
    
    Private _UniqueRefLocal As System.Guid
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As Binary
    
    Private _GrainGradeID As System.Nullable(Of Integer)
    
    Private _IsActive As Boolean
    
    Private _SearchKey As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The database assigns this identity value, and AutoSync.Always reads it back after both
    ''' insert and update, so anything assigned here is overwritten on the next submit. It is not
    ''' the primary key, so LINQ to SQL does not use it to identify the row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralEvaluationModelParameterID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CentralEvaluationModelParameterID() As Integer
        Get
            Return Me._CentralEvaluationModelParameterID
        End Get
        Set
            If ((Me._CentralEvaluationModelParameterID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralEvaluationModelParameterID = value
                Me.SendPropertyChanged("CentralEvaluationModelParameterID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UpdateCheck.Never, set here and on every other column, keeps original values out of the
    ''' UPDATE's WHERE clause, so a concurrent edit is detected only through UpdateVer.
    ''' </summary>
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EvaluationModelParameterID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EvaluationModelParameterID() As System.Nullable(Of Integer)
        Get
            Return Me._EvaluationModelParameterID
        End Get
        Set
            ' Nullable Equals treats Nothing and Nothing as equal, so clearing an already empty
            ' value raises no events, while Nothing to 3 raises both.
            If (Me._EvaluationModelParameterID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EvaluationModelParameterID = value
                Me.SendPropertyChanged("EvaluationModelParameterID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' CanBeNull false only tells LINQ to SQL the column holds no null. The setter still accepts
    ''' Nothing and checks no length, so the VarChar(50) limit is left to the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EvaluationModelParameterName", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EvaluationModelParameterName() As String
        Get
            Return Me._EvaluationModelParameterName
        End Get
        Set
            ' Shared String.Equals is ordinal, case-sensitive and accepts Nothing on either side:
            ' "Plan" to "plan" raises both events, while Nothing to Nothing raises none.
            If (String.Equals(Me._EvaluationModelParameterName, value) = false) Then
                Me.SendPropertyChanging
                Me._EvaluationModelParameterName = value
                Me.SendPropertyChanged("EvaluationModelParameterName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NkgCost", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property NkgCost() As Double
        Get
            Return Me._NkgCost
        End Get
        Set
            ' For Double, = is false when either side is NaN, so assigning NaN over a stored NaN
            ' raises both events on every assignment. Any other equal value raises none.
            If ((Me._NkgCost = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._NkgCost = value
                Me.SendPropertyChanged("NkgCost")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PkgCost", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PkgCost() As Double
        Get
            Return Me._PkgCost
        End Get
        Set
            If ((Me._PkgCost = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._PkgCost = value
                Me.SendPropertyChanged("PkgCost")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KkgCost", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property KkgCost() As Double
        Get
            Return Me._KkgCost
        End Get
        Set
            If ((Me._KkgCost = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._KkgCost = value
                Me.SendPropertyChanged("KkgCost")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Price", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Price() As Double
        Get
            Return Me._Price
        End Get
        Set
            If ((Me._Price = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Price = value
                Me.SendPropertyChanged("Price")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InterestRate", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InterestRate() As Double
        Get
            Return Me._InterestRate
        End Get
        Set
            If ((Me._InterestRate = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._InterestRate = value
                Me.SendPropertyChanged("InterestRate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LoanMonths", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LoanMonths() As Double
        Get
            Return Me._LoanMonths
        End Get
        Set
            If ((Me._LoanMonths = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LoanMonths = value
                Me.SendPropertyChanged("LoanMonths")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OverheadCosts", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property OverheadCosts() As Double
        Get
            Return Me._OverheadCosts
        End Get
        Set
            If ((Me._OverheadCosts = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._OverheadCosts = value
                Me.SendPropertyChanged("OverheadCosts")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Boolean comparison means that toggling twice, False to True to False, raises two pairs of
    ''' events even though the value ends where it began.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SummerRain", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SummerRain() As Boolean
        Get
            Return Me._SummerRain
        End Get
        Set
            If ((Me._SummerRain = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._SummerRain = value
                Me.SendPropertyChanged("SummerRain")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UniqueRefLocal() As System.Guid
        Get
            Return Me._UniqueRefLocal
        End Get
        Set
            If ((Me._UniqueRefLocal = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in this class stamps DateCreated or DateModified; whatever the caller assigns is
    ''' written, and an unassigned field holds Date's default value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            If ((Me._DateCreated = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DateCreated = value
                Me.SendPropertyChanged("DateCreated")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set
            If ((Me._DateModified = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database rewrites this rowversion on every write. IsVersion makes LINQ to SQL compare it
    ''' in the WHERE clause of an UPDATE or DELETE and report a change conflict when the row changed
    ''' after it was read. AutoSync.Always refreshes the field after each submit, so the next update
    ''' compares against the new version.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdateVer() As Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            ' Shared Object.Equals accepts Nothing on either side and defers to Binary's own
            ' Equals, so storing an equal version again raises no events.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' GrainGradeID is an optional plain integer column; no association is mapped here, so setting
    ''' it loads nothing and checks nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrainGradeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property GrainGradeID() As System.Nullable(Of Integer)
        Get
            Return Me._GrainGradeID
        End Get
        Set
            If (Me._GrainGradeID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GrainGradeID = value
                Me.SendPropertyChanged("GrainGradeID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
    
    ''' <summary>
    ''' SearchKey is the key LINQ to SQL uses to identify and track this row. Once the entity is
    ''' attached to a DataContext, changing it makes SubmitChanges fail, because identity members
    ''' cannot change.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SearchKey", DbType:="VarChar(250) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SearchKey() As String
        Get
            Return Me._SearchKey
        End Get
        Set
            ' The comparison matches EvaluationModelParameterName's: it is ordinal and
            ' case-sensitive, so changing only the letter case still counts as a change.
            If (String.Equals(Me._SearchKey, value) = false) Then
                Me.SendPropertyChanging
                Me._SearchKey = value
                Me.SendPropertyChanged("SearchKey")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' This overridable hook runs before the write and always passes the shared empty args, so a
    ''' handler learns only that some property on this object is about to change.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' This runs after the write with new args carrying the setter's literal name. A renamed
    ''' property must also have its string renamed, or bound listeners will miss the update.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, new PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
