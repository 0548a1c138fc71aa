' Maps two database tables to LINQ to SQL entity classes: one holds a recommendation evaluation's
' crop, pasture, lupin, fertiliser cost, price and loan inputs, and the other holds a desired pH.
' Each Column attribute binds a private field through Storage, so a DataContext fills and reads
' the fields directly when it loads or saves rows, without passing through the setters. The public
' setters raise PropertyChanging before and PropertyChanged after a real change, and a
' DataContext's change tracker uses this to snapshot original values and mark the entity dirty.
' The identity key and the rowversion are created by the database and copied back into the object,
' and the rowversion alone drives concurrency checks because every column uses UpdateCheck.Never.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

''' <summary>
''' The Name must match the table exactly, schema included, because LINQ to SQL builds its SELECT,
''' INSERT, UPDATE and DELETE statements from it.
''' </summary>
<Table(Name:="dbo.RecommendationEvaluationCSBPBNSSoil")> _
Public Class RecommendationEvaluationCSBPBNSSoil
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backing field for the identity key. It stays 0 on a newly constructed object until an insert
    ''' is submitted and AutoSync copies the generated value back.
    ''' </summary>
    Private _CentralRecommendationEvaluationID As Integer

    Private _UserID As Integer

    Private _RecommendationEvaluationID As Integer

    ''' <summary>
    ''' Each field from here down maps to the column named in its property's Storage attribute. A
    ''' field's type must match the column's DbType: Int maps to Integer, Float to Double, Bit to
    ''' Boolean and rowversion to Binary.
    ''' </summary>
    Private _advPU0BacreCropID As Integer

    Private _advPUm1BacreCropID As Integer

    Private _advPUm2BacreCropID As Integer

    Private _advPU0PastureGrazingUseID As Integer

    Private _advPUm1PastureProduction As Double

    Private _advPUm2PastureProduction As Double

    Private _advPUm1LupinHIID As Integer

    Private _advPUm2LupinHIID As Integer

    Private _advPUm1PastureLegumePercent As Double

    Private _advPUm2PastureLegumePercent As Double

    Private _advPU0CropTargetYield As Double

    Private _advPU0PastureLegumePercent As Double

    Private _advPUm1LupinYield As Double

    Private _advPUm2LupinYield As Double

    Private _advor_pastv As Double

    Private _EvaluationModelParameterID As Integer

    Private _NkgCost As Double

    Private _PkgCost As Double

    Private _KkgCost As Double

    Private _Price As Double

    Private _InterestRate As Double

    Private _LoanMonths As Double

    Private _OverheadCosts As Double

    Private _SummerRain As Boolean

    ''' <summary>
    ''' Holds the row's rowversion. The database changes it on every write, and LINQ to SQL compares
    ''' it to detect conflicting edits.
    ''' </summary>
    Private _UpdateVer As System.Data.Linq.Binary

    ''' <summary>
    ''' This is the only nullable column in the class. A value of Nothing is written as NULL, and a
    ''' NULL read from the database becomes Nothing.
    ''' </summary>
    Private _GrainGradeID As System.Nullable(Of Integer)

    ''' <summary>
    ''' One instance is shared by every PropertyChanging raise in every object of this class, so no
    ''' allocation happens per set. Its empty property name means subscribers cannot tell which
    ''' property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' IsDbGenerated keeps this column out of the INSERT so the database can assign the identity,
    ''' and AutoSync.OnInsert reads the new value back after the insert. IsPrimaryKey is what LINQ
    ''' to SQL uses to identify the row in UPDATE and DELETE statements and in its identity cache.
    ''' </summary>
    <Column(Storage:="_CentralRecommendationEvaluationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralRecommendationEvaluationID() As Integer
        Get
            Return Me._CentralRecommendationEvaluationID
        End Get
        Set(value As Integer)
            ' When the value equals the current one, the setter raises no events. The tracker
            ' therefore never sees a change, and no UPDATE is issued for a value that did not
            ' move.
            If (Me._CentralRecommendationEvaluationID <> value) Then
                ' Raised before the field is written so that a listening change tracker can still
                ' read the old value and save it as the original.
                Me.SendPropertyChanging
                Me._CentralRecommendationEvaluationID = value
                ' The string must match the property name exactly. With a typo, subscribers that
                ' filter by name, such as data bindings, would miss the change.
                Me.SendPropertyChanged("CentralRecommendationEvaluationID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UpdateCheck.Never keeps this column out of the UPDATE's WHERE clause. Conflict detection
    ''' therefore depends on UpdateVer, not on comparing old column values.
    ''' </summary>
    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(value As Integer)
            If (Me._UserID <> value) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_RecommendationEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RecommendationEvaluationID() As Integer
        Get
            Return Me._RecommendationEvaluationID
        End Get
        Set(value As Integer)
            If (Me._RecommendationEvaluationID <> value) Then
                Me.SendPropertyChanging
                Me._RecommendationEvaluationID = value
                Me.SendPropertyChanged("RecommendationEvaluationID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The advPU0, advPUm1 and advPUm2 properties are separate Int or Float NOT NULL columns with
    ''' identical setter logic. They differ only in the field and column they bind.
    ''' </summary>
    <Column(Storage:="_advPU0BacreCropID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPU0BacreCropID() As Integer
        Get
            Return Me._advPU0BacreCropID
        End Get
        Set(value As Integer)
            If (Me._advPU0BacreCropID <> value) Then
                Me.SendPropertyChanging
                Me._advPU0BacreCropID = value
                Me.SendPropertyChanged("advPU0BacreCropID")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm1BacreCropID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm1BacreCropID() As Integer
        Get
            Return Me._advPUm1BacreCropID
        End Get
        Set(value As Integer)
            If (Me._advPUm1BacreCropID <> value) Then
                Me.SendPropertyChanging
                Me._advPUm1BacreCropID = value
                Me.SendPropertyChanged("advPUm1BacreCropID")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm2BacreCropID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm2BacreCropID() As Integer
        Get
            Return Me._advPUm2BacreCropID
        End Get
        Set(value As Integer)
            If (Me._advPUm2BacreCropID <> value) Then
                Me.SendPropertyChanging
                Me._advPUm2BacreCropID = value
                Me.SendPropertyChanged("advPUm2BacreCropID")
            End If
        End Set
    End Property

    <Column(Storage:="_advPU0PastureGrazingUseID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPU0PastureGrazingUseID() As Integer
        Get
            Return Me._advPU0PastureGrazingUseID
        End Get
        Set(value As Integer)
            If (Me._advPU0PastureGrazingUseID <> value) Then
                Me.SendPropertyChanging
                Me._advPU0PastureGrazingUseID = value
                Me.SendPropertyChanged("advPU0PastureGrazingUseID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Float columns map to Double, and the guard compares with exact equality. For example,
    ''' setting 2.5 when the field holds 2.5 raises nothing, but 2.5000001 counts as a change. NaN
    ''' is unequal even to itself, so assigning NaN always raises both events.
    ''' </summary>
    <Column(Storage:="_advPUm1PastureProduction", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm1PastureProduction() As Double
        Get
            Return Me._advPUm1PastureProduction
        End Get
        Set(value As Double)
            If (Me._advPUm1PastureProduction <> value) Then
                Me.SendPropertyChanging
                Me._advPUm1PastureProduction = value
                Me.SendPropertyChanged("advPUm1PastureProduction")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm2PastureProduction", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm2PastureProduction() As Double
        Get
            Return Me._advPUm2PastureProduction
        End Get
        Set(value As Double)
            If (Me._advPUm2PastureProduction <> value) Then
                Me.SendPropertyChanging
                Me._advPUm2PastureProduction = value
                Me.SendPropertyChanged("advPUm2PastureProduction")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm1LupinHIID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm1LupinHIID() As Integer
        Get
            Return Me._advPUm1LupinHIID
        End Get
        Set(value As Integer)
            If (Me._advPUm1LupinHIID <> value) Then
                Me.SendPropertyChanging
                Me._advPUm1LupinHIID = value
                Me.SendPropertyChanged("advPUm1LupinHIID")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm2LupinHIID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm2LupinHIID() As Integer
        Get
            Return Me._advPUm2LupinHIID
        End Get
        Set(value As Integer)
            If (Me._advPUm2LupinHIID <> value) Then
                Me.SendPropertyChanging
                Me._advPUm2LupinHIID = value
                Me.SendPropertyChanged("advPUm2LupinHIID")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm1PastureLegumePercent", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm1PastureLegumePercent() As Double
        Get
            Return Me._advPUm1PastureLegumePercent
        End Get
        Set(value As Double)
            If (Me._advPUm1PastureLegumePercent <> value) Then
                Me.SendPropertyChanging
                Me._advPUm1PastureLegumePercent = value
                Me.SendPropertyChanged("advPUm1PastureLegumePercent")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm2PastureLegumePercent", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm2PastureLegumePercent() As Double
        Get
            Return Me._advPUm2PastureLegumePercent
        End Get
        Set(value As Double)
            If (Me._advPUm2PastureLegumePercent <> value) Then
                Me.SendPropertyChanging
                Me._advPUm2PastureLegumePercent = value
                Me.SendPropertyChanged("advPUm2PastureLegumePercent")
            End If
        End Set
    End Property

    <Column(Storage:="_advPU0CropTargetYield", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPU0CropTargetYield() As Double
        Get
            Return Me._advPU0CropTargetYield
        End Get
        Set(value As Double)
            If (Me._advPU0CropTargetYield <> value) Then
                Me.SendPropertyChanging
                Me._advPU0CropTargetYield = value
                Me.SendPropertyChanged("advPU0CropTargetYield")
            End If
        End Set
    End Property

    <Column(Storage:="_advPU0PastureLegumePercent", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPU0PastureLegumePercent() As Double
        Get
            Return Me._advPU0PastureLegumePercent
        End Get
        Set(value As Double)
            If (Me._advPU0PastureLegumePercent <> value) Then
                Me.SendPropertyChanging
                Me._advPU0PastureLegumePercent = value
                Me.SendPropertyChanged("advPU0PastureLegumePercent")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm1LupinYield", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm1LupinYield() As Double
        Get
            Return Me._advPUm1LupinYield
        End Get
        Set(value As Double)
            If (Me._advPUm1LupinYield <> value) Then
                Me.SendPropertyChanging
                Me._advPUm1LupinYield = value
                Me.SendPropertyChanged("advPUm1LupinYield")
            End If
        End Set
    End Property

    <Column(Storage:="_advPUm2LupinYield", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advPUm2LupinYield() As Double
        Get
            Return Me._advPUm2LupinYield
        End Get
        Set(value As Double)
            If (Me._advPUm2LupinYield <> value) Then
                Me.SendPropertyChanging
                Me._advPUm2LupinYield = value
                Me.SendPropertyChanged("advPUm2LupinYield")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column name advor_pastv appears verbatim in the Storage field, the property and the
    ''' SendPropertyChanged string, so any rename must change all three.
    ''' </summary>
    <Column(Storage:="_advor_pastv", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property advor_pastv() As Double
        Get
            Return Me._advor_pastv
        End Get
        Set(value As Double)
            If (Me._advor_pastv <> value) Then
                Me.SendPropertyChanging
                Me._advor_pastv = value
                Me.SendPropertyChanged("advor_pastv")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This integer is stored as a plain column. No association attribute in this class links it to
    ''' another entity.
    ''' </summary>
    <Column(Storage:="_EvaluationModelParameterID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EvaluationModelParameterID() As Integer
        Get
            Return Me._EvaluationModelParameterID
        End Get
        Set(value As Integer)
            If (Me._EvaluationModelParameterID <> value) Then
                Me.SendPropertyChanging
                Me._EvaluationModelParameterID = value
                Me.SendPropertyChanged("EvaluationModelParameterID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NkgCost, PkgCost and KkgCost are separate Float NOT NULL columns. Nothing in this class
    ''' relates them to Price, InterestRate, LoanMonths or OverheadCosts; any arithmetic on them
    ''' happens outside the entity.
    ''' </summary>
    <Column(Storage:="_NkgCost", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property NkgCost() As Double
        Get
            Return Me._NkgCost
        End Get
        Set(value As Double)
            If (Me._NkgCost <> value) Then
                Me.SendPropertyChanging
                Me._NkgCost = value
                Me.SendPropertyChanged("NkgCost")
            End If
        End Set
    End Property

    <Column(Storage:="_PkgCost", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property PkgCost() As Double
        Get
            Return Me._PkgCost
        End Get
        Set(value As Double)
            If (Me._PkgCost <> value) Then
                Me.SendPropertyChanging
                Me._PkgCost = value
                Me.SendPropertyChanged("PkgCost")
            End If
        End Set
    End Property

    <Column(Storage:="_KkgCost", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property KkgCost() As Double
        Get
            Return Me._KkgCost
        End Get
        Set(value As Double)
            If (Me._KkgCost <> value) Then
                Me.SendPropertyChanging
                Me._KkgCost = value
                Me.SendPropertyChanged("KkgCost")
            End If
        End Set
    End Property

    <Column(Storage:="_Price", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Price() As Double
        Get
            Return Me._Price
        End Get
        Set(value As Double)
            If (Me._Price <> value) Then
                Me.SendPropertyChanging
                Me._Price = value
                Me.SendPropertyChanged("Price")
            End If
        End Set
    End Property

    <Column(Storage:="_InterestRate", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property InterestRate() As Double
        Get
            Return Me._InterestRate
        End Get
        Set(value As Double)
            If (Me._InterestRate <> value) Then
                Me.SendPropertyChanging
                Me._InterestRate = value
                Me.SendPropertyChanged("InterestRate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoanMonths is stored as Float, so a value with a fractional part persists as given and is
    ''' not rounded to a whole month.
    ''' </summary>
    <Column(Storage:="_LoanMonths", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property LoanMonths() As Double
        Get
            Return Me._LoanMonths
        End Get
        Set(value As Double)
            If (Me._LoanMonths <> value) Then
                Me.SendPropertyChanging
                Me._LoanMonths = value
                Me.SendPropertyChanged("LoanMonths")
            End If
        End Set
    End Property

    <Column(Storage:="_OverheadCosts", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property OverheadCosts() As Double
        Get
            Return Me._OverheadCosts
        End Get
        Set(value As Double)
            If (Me._OverheadCosts <> value) Then
                Me.SendPropertyChanging
                Me._OverheadCosts = value
                Me.SendPropertyChanged("OverheadCosts")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Bit column maps to Boolean. Because it is NOT NULL, an unset property is saved as False.
    ''' </summary>
    <Column(Storage:="_SummerRain", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SummerRain() As Boolean
        Get
            Return Me._SummerRain
        End Get
        Set(value As Boolean)
            If (Me._SummerRain <> value) Then
                Me.SendPropertyChanging
                Me._SummerRain = value
                Me.SendPropertyChanged("SummerRain")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsVersion makes LINQ to SQL add this value to the WHERE clause of UPDATE and DELETE
    ''' statements; if another writer changed the row, no row matches and SubmitChanges raises a
    ''' ChangeConflictException. AutoSync.Always reloads the new value after every insert and update
    ''' so the next submit compares against the current version.
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As Global.System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(value As Global.System.Data.Linq.Binary)
            ' Object.Equals is used because Binary is a reference type. It treats two Nothing
            ' values as equal, treats Nothing and a value as unequal, and otherwise defers to
            ' Binary's own Equals.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DbType has no NOT NULL here, which matches the Nullable(Of Integer) property type.
    ''' </summary>
    <Column(Storage:="_GrainGradeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property GrainGradeID() As System.Nullable(Of Integer)
        Get
            Return Me._GrainGradeID
        End Get
        Set(value As System.Nullable(Of Integer))
            ' Nullable.Equals is used instead of <> because <> with a null operand yields Nothing,
            ' which If treats as False. With <>, a change from 5 to Nothing, or from Nothing to 5,
            ' would slip past unannounced. With Equals, Nothing against Nothing or 5 against 5
            ' raises nothing, and any other pair raises both events.
            If (Me._GrainGradeID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GrainGradeID = value
                Me.SendPropertyChanged("GrainGradeID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A DataContext subscribes to this event on tracked entities that implement
    ''' INotifyPropertyChanging, so the tracker learns about edits as they happen.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' Raised after the field holds its new value. Handlers receive the name of the property that
    ''' changed.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable so that a subclass can add work before a change, for example validation. An
    ''' override that skips the base call would hide the change from the tracker.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field VB creates for the event, and it is
        ' Nothing while the event has no handler.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' A new PropertyChangedEventArgs is created on each call because it carries the specific
    ''' property name, unlike the shared changing args.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' The same mapping and notification pattern as the class above, applied to a table with a single
''' data column besides its keys and version.
''' </summary>
<Table(Name:="dbo.RecommendationEvaluationCSBPLime")> _
Public Class RecommendationEvaluationCSBPLime
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backing field for the identity key. It is 0 until an insert is submitted and
    ''' AutoSync.OnInsert copies the database's value back.
    ''' </summary>
    Private _CentralRecommendationEvaluationID As Integer

    Private _UserID As Integer

    Private _RecommendationEvaluationID As Integer

    ''' <summary>
    ''' Because the column is Float NOT NULL, the field is a plain Double. A row inserted without
    ''' setting the property stores 0.
    ''' </summary>
    Private _pHDesired As Double

    ''' <summary>
    ''' Rowversion field. As in the class above, the database replaces it on every write, and it is
    ''' reloaded after each submit.
    ''' </summary>
    Private _UpdateVer As Global.System.Data.Linq.Binary

    ''' <summary>
    ''' Shared by all instances of this class. Every PropertyChanging raise reuses it with an empty
    ''' property name.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' The same identity key mapping as in the class above. The database assigns the value, and it
    ''' is read back only after an insert.
    ''' </summary>
    <Column(Storage:="_CentralRecommendationEvaluationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralRecommendationEvaluationID() As Integer
        Get
            Return Me._CentralRecommendationEvaluationID
        End Get
        Set(value As Integer)
            ' An equal value raises no events, so the tracker sees no change for it and writes no
            ' UPDATE for it.
            If (Me._CentralRecommendationEvaluationID <> value) Then
                Me.SendPropertyChanging
                Me._CentralRecommendationEvaluationID = value
                Me.SendPropertyChanged("CentralRecommendationEvaluationID")
            End If
        End Set
    End Property

    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(value As Integer)
            If (Me._UserID <> value) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain Int column. No association attribute here links it to
    ''' RecommendationEvaluationCSBPBNSSoil or to any other entity.
    ''' </summary>
    <Column(Storage:="_RecommendationEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RecommendationEvaluationID() As Integer
        Get
            Return Me._RecommendationEvaluationID
        End Get
        Set(value As Integer)
            If (Me._RecommendationEvaluationID <> value) Then
                Me.SendPropertyChanging
                Me._RecommendationEvaluationID = value
                Me.SendPropertyChanged("RecommendationEvaluationID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This column is UpdateCheck.Never like the rest. Concurrent edits are caught through
    ''' UpdateVer, not by comparing the old pHDesired value.
    ''' </summary>
    <Column(Storage:="_pHDesired", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property pHDesired() As Double
        Get
            Return Me._pHDesired
        End Get
        Set(value As Double)
            ' Exact Double comparison: 6.0 set over 6.0 raises nothing, while 6.0 set over 5.9
            ' raises both events and marks the row modified.
            If (Me._pHDesired <> value) Then
                Me.SendPropertyChanging
                Me._pHDesired = value
                Me.SendPropertyChanged("pHDesired")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsVersion puts this value in the WHERE clause of UPDATE and DELETE statements, so a write
    ''' that races another writer raises a ChangeConflictException on submit. AutoSync.Always
    ''' refreshes it after each write.
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As Global.System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set(value As Global.System.Data.Linq.Binary)
            ' Object.Equals covers a Nothing value on either side. Two Nothing values count as
            ' equal and raise no events.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the shared empty-name args before a field changes. The check against Nothing means no
    ''' event is raised when there are no subscribers.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Creates new args carrying the changed property's name, and raises the event only when a
    ''' handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
