' Maps one row of the dbo.BPAM_Fertilisers table to a LINQ to SQL entity whose public properties
' wrap the private storage fields named in each ColumnAttribute. LINQ to SQL reads and writes
' those fields directly when it loads rows or syncs the generated key, so no change events fire
' then. Code that assigns a property goes through its setter instead. The setter compares the old
' and new values and acts only when they differ: it raises PropertyChanging, stores the value,
' then raises PropertyChanged with the property name. That order lets a tracking DataContext
' capture the entity before the first edit and later update only the columns that changed.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_Fertilisers")> _
Public Class BPAM_Fertiliser
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A single shared instance with an empty property name serves every PropertyChanging raise,
    ''' from every property of every entity. Handlers therefore cannot tell from these args which
    ''' member is about to change; the specific name arrives only with PropertyChanged.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Storage for the identity key. LINQ to SQL fills it directly on load and after insert, so it
    ''' is 0 on a freshly constructed object that has not been saved.
    ''' </summary>
    Private _CentralFertilisersID As Integer

    ''' <summary>
    ''' Non-nullable Integer fields such as this one and _fID start at 0 on a new instance. Because
    ''' the NOT NULL column has no Nothing to fall back on, 0 is what gets inserted if no setter is
    ''' called.
    ''' </summary>
    Private _UserID As Integer

    Private _ClientFileName As String

    Private _fID As Integer

    ''' <summary>
    ''' Nullable(Of T) fields map to columns that allow NULL. Nothing is written as NULL and is
    ''' distinct from 0, which matters to the setters' Equals checks.
    ''' </summary>
    Private _Use_ID As System.Nullable(Of Integer)

    Private _Fert_ID As System.Nullable(Of Integer)

    Private _Area As System.Nullable(Of Double)

    Private _Rate As System.Nullable(Of Double)

    Private _cost As System.Nullable(Of Double)

    Private _FertDate As System.Nullable(Of Date)

    Private _timing As System.Nullable(Of Integer)

    ''' <summary>
    ''' _E1 through _E12 are twelve parallel nullable Float columns, each with its own property and
    ''' notification; nothing in this class relates them to one another.
    ''' </summary>
    Private _E1 As System.Nullable(Of Double)

    Private _E2 As System.Nullable(Of Double)

    Private _E3 As System.Nullable(Of Double)

    Private _E4 As System.Nullable(Of Double)

    Private _E5 As System.Nullable(Of Double)

    Private _E6 As System.Nullable(Of Double)

    Private _E7 As System.Nullable(Of Double)

    Private _E8 As System.Nullable(Of Double)

    Private _E9 As System.Nullable(Of Double)

    Private _E10 As System.Nullable(Of Double)

    Private _E11 As System.Nullable(Of Double)

    Private _E12 As System.Nullable(Of Double)

    Private _fSort As System.Nullable(Of Integer)

    Private _FertActual As System.Nullable(Of Boolean)

    ''' <summary>
    ''' String fields start as Nothing and are stored exactly as assigned, with no trimming or
    ''' length check.
    ''' </summary>
    Private _code As String

    Private _footnote As String

    Private _Liquid As System.Nullable(Of Boolean)

    Private _BulkD As System.Nullable(Of Double)

    ''' <summary>
    ''' Binary wraps a byte array. The column behind it is excluded from concurrency checks by the
    ''' UpdateCheck.Never setting on its property.
    ''' </summary>
    Private _fertShp As System.Data.Linq.Binary

    Private _fShare As System.Nullable(Of Double)

    Private _DateModified As System.Nullable(Of Date)

    Private _UniqueRefLocal As System.Nullable(Of System.Guid)

    ''' <summary>
    ''' A non-nullable Boolean, so a new entity starts False and inserts 0 into the Bit column
    ''' unless set.
    ''' </summary>
    Private _IsActive As Boolean

    Private _ClientFileNameGUID As String

    ''' <summary>
    ''' Leaves every field at its default of 0, False or Nothing; no column is given a value here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IsDbGenerated with AutoSync.OnInsert means SQL Server assigns the IDENTITY value and LINQ to
    ''' SQL copies it back into _CentralFertilisersID after the insert, bypassing this setter. As
    ''' primary key it also identifies the row in UPDATE and DELETE statements.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralFertilisersID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property CentralFertilisersID() As Integer
        Get
            Return Me._CentralFertilisersID
        End Get
        Set(ByVal value As Integer)
            ' Only a real change triggers the events. Assigning 7 when the field already holds 7
            ' is a no-op, and neither event fires.
            If ((Me._CentralFertilisersID = value)  _
                        = false) Then
                ' Changing is raised before the assignment so listeners, including a DataContext
                ' tracking this entity, can capture the old state while it still exists.
                Me.SendPropertyChanging
                Me._CentralFertilisersID = value
                ' The name passed must match the property name exactly, because bindings match on
                ' this string to refresh.
                Me.SendPropertyChanged("CentralFertilisersID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' VarChar(100) is not enforced here. The setter accepts any length, and the limit is left to
    ''' the database at submit time.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="VarChar(100)")> _
    Public Property ClientFileName() As String
        Get
            Return Me._ClientFileName
        End Get
        Set(ByVal value As String)
            ' String.Equals is ordinal and case-sensitive, so changing "a.xml" to "A.xml" counts
            ' as a change and raises both events. Nothing and an empty string also compare
            ' unequal.
            If (String.Equals(Me._ClientFileName, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileName = value
                Me.SendPropertyChanged("ClientFileName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fID", DbType:="Int NOT NULL")> _
    Public Property fID() As Integer
        Get
            Return Me._fID
        End Get
        Set(ByVal value As Integer)
            If ((Me._fID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._fID = value
                Me.SendPropertyChanged("fID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Use_ID", DbType:="Int")> _
    Public Property Use_ID() As System.Nullable(Of Integer)
        Get
            Return Me._Use_ID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Nullable Equals treats two Nothing values as equal and Nothing versus a value as
            ' unequal. With _Use_ID = Nothing, assigning 0 raises the events, while assigning
            ' Nothing again does not.
            If (Me._Use_ID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Use_ID = value
                Me.SendPropertyChanged("Use_ID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fert_ID", DbType:="Int")> _
    Public Property Fert_ID() As System.Nullable(Of Integer)
        Get
            Return Me._Fert_ID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._Fert_ID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Fert_ID = value
                Me.SendPropertyChanged("Fert_ID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Area", DbType:="Float")> _
    Public Property Area() As System.Nullable(Of Double)
        Get
            Return Me._Area
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            ' For Double, Equals treats NaN as equal to NaN, so storing NaN twice raises the
            ' events only once. 0.0 and -0.0 also compare equal, so switching between them is not
            ' a change.
            If (Me._Area.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Area = value
                Me.SendPropertyChanged("Area")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rate", DbType:="Float")> _
    Public Property Rate() As System.Nullable(Of Double)
        Get
            Return Me._Rate
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._Rate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Rate = value
                Me.SendPropertyChanged("Rate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_cost", DbType:="Float")> _
    Public Property cost() As System.Nullable(Of Double)
        Get
            Return Me._cost
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._cost.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._cost = value
                Me.SendPropertyChanged("cost")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime equality compares ticks only and ignores Kind. The same clock value labelled Local
    ''' and then Utc therefore counts as no change.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FertDate", DbType:="DateTime")> _
    Public Property FertDate() As System.Nullable(Of Date)
        Get
            Return Me._FertDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._FertDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FertDate = value
                Me.SendPropertyChanged("FertDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_timing", DbType:="Int")> _
    Public Property timing() As System.Nullable(Of Integer)
        Get
            Return Me._timing
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._timing.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._timing = value
                Me.SendPropertyChanged("timing")
            End If
        End Set
    End Property

    ''' <summary>
    ''' E1 to E12 follow this exact pattern; changing one raises events naming only that member,
    ''' such as "E1".
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E1", DbType:="Float")> _
    Public Property E1() As System.Nullable(Of Double)
        Get
            Return Me._E1
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E1.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E1 = value
                Me.SendPropertyChanged("E1")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E2", DbType:="Float")> _
    Public Property E2() As System.Nullable(Of Double)
        Get
            Return Me._E2
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E2.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E2 = value
                Me.SendPropertyChanged("E2")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E3", DbType:="Float")> _
    Public Property E3() As System.Nullable(Of Double)
        Get
            Return Me._E3
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E3.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E3 = value
                Me.SendPropertyChanged("E3")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E4", DbType:="Float")> _
    Public Property E4() As System.Nullable(Of Double)
        Get
            Return Me._E4
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E4.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E4 = value
                Me.SendPropertyChanged("E4")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E5", DbType:="Float")> _
    Public Property E5() As System.Nullable(Of Double)
        Get
            Return Me._E5
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E5.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E5 = value
                Me.SendPropertyChanged("E5")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E6", DbType:="Float")> _
    Public Property E6() As System.Nullable(Of Double)
        Get
            Return Me._E6
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E6.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E6 = value
                Me.SendPropertyChanged("E6")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E7", DbType:="Float")> _
    Public Property E7() As System.Nullable(Of Double)
        Get
            Return Me._E7
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E7.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E7 = value
                Me.SendPropertyChanged("E7")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E8", DbType:="Float")> _
    Public Property E8() As System.Nullable(Of Double)
        Get
            Return Me._E8
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E8.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E8 = value
                Me.SendPropertyChanged("E8")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E9", DbType:="Float")> _
    Public Property E9() As System.Nullable(Of Double)
        Get
            Return Me._E9
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E9.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E9 = value
                Me.SendPropertyChanged("E9")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E10", DbType:="Float")> _
    Public Property E10() As System.Nullable(Of Double)
        Get
            Return Me._E10
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E10.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E10 = value
                Me.SendPropertyChanged("E10")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E11", DbType:="Float")> _
    Public Property E11() As System.Nullable(Of Double)
        Get
            Return Me._E11
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E11.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E11 = value
                Me.SendPropertyChanged("E11")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E12", DbType:="Float")> _
    Public Property E12() As System.Nullable(Of Double)
        Get
            Return Me._E12
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._E12.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._E12 = value
                Me.SendPropertyChanged("E12")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fSort", DbType:="Int")> _
    Public Property fSort() As System.Nullable(Of Integer)
        Get
            Return Me._fSort
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._fSort.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._fSort = value
                Me.SendPropertyChanged("fSort")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Bit column maps to a three-state Nullable(Of Boolean) of True, False or Nothing. Moving
    ''' from Nothing to False is a change and raises the events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FertActual", DbType:="Bit")> _
    Public Property FertActual() As System.Nullable(Of Boolean)
        Get
            Return Me._FertActual
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._FertActual.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FertActual = value
                Me.SendPropertyChanged("FertActual")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NVarChar(5) holds at most five characters in the database; the setter itself does not check
    ''' the length.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_code", DbType:="NVarChar(5)")> _
    Public Property code() As String
        Get
            Return Me._code
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._code, value) = false) Then
                Me.SendPropertyChanging
                Me._code = value
                Me.SendPropertyChanged("code")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UpdateCheck.Never leaves this NText column out of the WHERE clause that LINQ to SQL builds
    ''' for optimistic concurrency. SQL Server cannot compare NText values with = there, and
    ''' concurrent edits to footnote are not compared at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_footnote", DbType:="NText", UpdateCheck:=UpdateCheck.Never)> _
    Public Property footnote() As String
        Get
            Return Me._footnote
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._footnote, value) = false) Then
                Me.SendPropertyChanging
                Me._footnote = value
                Me.SendPropertyChanged("footnote")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Liquid", DbType:="Bit")> _
    Public Property Liquid() As System.Nullable(Of Boolean)
        Get
            Return Me._Liquid
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._Liquid.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Liquid = value
                Me.SendPropertyChanged("Liquid")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BulkD", DbType:="Float")> _
    Public Property BulkD() As System.Nullable(Of Double)
        Get
            Return Me._BulkD
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._BulkD.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._BulkD = value
                Me.SendPropertyChanged("BulkD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This Image column also uses UpdateCheck.Never. Object.Equals handles Nothing on either side,
    ''' then defers to Binary's own Equals, which compares contents, so a new Binary wrapping the
    ''' same bytes is not a change.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fertShp", DbType:="Image", UpdateCheck:=UpdateCheck.Never)> _
    Public Property fertShp() As System.Data.Linq.Binary
        Get
            Return Me._fertShp
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            If (Object.Equals(Me._fertShp, value) = false) Then
                Me.SendPropertyChanging
                Me._fertShp = value
                Me.SendPropertyChanged("fertShp")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fShare", DbType:="Float")> _
    Public Property fShare() As System.Nullable(Of Double)
        Get
            Return Me._fShare
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._fShare.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._fShare = value
                Me.SendPropertyChanged("fShare")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime")> _
    Public Property DateModified() As System.Nullable(Of Date)
        Get
            Return Me._DateModified
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._DateModified.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateModified = value
                Me.SendPropertyChanged("DateModified")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier")> _
    Public Property UniqueRefLocal() As System.Nullable(Of System.Guid)
        Get
            Return Me._UniqueRefLocal
        End Get
        Set(ByVal value As System.Nullable(Of System.Guid))
            If (Me._UniqueRefLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UniqueRefLocal = value
                Me.SendPropertyChanged("UniqueRefLocal")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the nullable Bit columns, this one cannot hold NULL, so its setter compares with =
    ''' rather than Equals.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")> _
    Public Property IsActive() As Boolean
        Get
            Return Me._IsActive
        End Get
        Set(ByVal value As Boolean)
            If ((Me._IsActive = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._IsActive = value
                Me.SendPropertyChanged("IsActive")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100)")> _
    Public Property ClientFileNameGUID() As String
        Get
            Return Me._ClientFileNameGUID
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ClientFileNameGUID, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileNameGUID = value
                Me.SendPropertyChanged("ClientFileNameGUID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised before a property value changes, always with the shared empty-name args.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' Raised after a value changes, carrying the name of the property that changed.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every setter calls this just before storing its new value. It is Overridable so a subclass
    ''' can extend or intercept notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the delegate field VB generates behind the event; it stays
        ' Nothing while no handler is attached.
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Called after the field is updated, so handlers reading the property see the new value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = true) Then
            ' Unlike the Changing side, a new args object is built for each call, because each one
            ' carries a specific property name.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
