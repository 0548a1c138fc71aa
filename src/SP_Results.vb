' Declares row classes for LINQ to SQL, one per result set, each mapping result columns onto
' private fields through ColumnAttribute. When a result is read, LINQ to SQL creates each row with
' the public parameterless constructor and fills the field named by Storage, so rows arrive
' populated without going through the public setters. The classes share no base type, no state and
' no calls with one another, so they can be used in any order. Every setter compares before
' assigning and raises no notification, so a property holds whatever was last written that
' differed from it. Option Strict Off allows implicit narrowing conversions and late binding
' anywhere in the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


''' <summary>
''' Each instance is one result row of twenty columns: text fields, an integer, two dates and Float
''' values, all nullable except through the strings' own Nothing.
''' </summary>
Public Class SP_RPT_ZalsaBex_ProdForSplitPadActResult

''' <summary>
''' Like every field in the file, this is written directly by LINQ to SQL because the attribute
''' below names it as Storage, so code added to the setter does not run when rows are loaded.
''' </summary>
Private _CropCycle As String

Private _Crop As String

Private _Variety As String

Private _VarCode As String

Private _Country As String

Private _TradingName As String

Private _Paddock As String

''' <summary>
''' Nullable so that a NULL Int from the result keeps no value instead of becoming 0; callers must
''' test HasValue before reading Value.
''' </summary>
Private _Split As System.Nullable(Of Integer)

Private _Town As String

Private _State As String

Private _SowingDate As System.Nullable(Of Date)

Private _HarvestDate As System.Nullable(Of Date)

Private _ha As System.Nullable(Of Double)

Private _thaExpected As System.Nullable(Of Double)

Private _kghaExpected As System.Nullable(Of Double)

Private _kghaTarget As System.Nullable(Of Double)

Private _tonnesExpected As System.Nullable(Of Double)

Private _tonnesTarget As System.Nullable(Of Double)

Private _TExpectedPotential As System.Nullable(Of Double)

Private _TExpectedTarget As System.Nullable(Of Double)

''' <summary>
''' LINQ to SQL needs this public parameterless constructor to create rows, so it must stay if other
''' constructors are added.
''' </summary>
Public Sub New()
MyBase.New
End Sub

''' <summary>
''' Storage points at the field rather than the property, and DbType records the column's SQL type;
''' NVarChar(25) is not enforced here, so a longer string set in code is kept as is.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropCycle", DbType:="NVarChar(25)")>  _
Public Property CropCycle() As String
Get
Return Me._CropCycle
End Get
Set
' The shared String.Equals treats two Nothing values as equal and Nothing versus any string as
' different, so no NullReferenceException is possible; it is ordinal and case-sensitive, so
' "Wheat" replaced by "wheat" is written.
If (String.Equals(Me._CropCycle, value) = false) Then
	Me._CropCycle = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Crop", DbType:="NVarChar(100)")>  _
Public Property Crop() As String
Get
Return Me._Crop
End Get
Set
If (String.Equals(Me._Crop, value) = false) Then
	Me._Crop = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Variety", DbType:="NVarChar(100)")>  _
Public Property Variety() As String
Get
Return Me._Variety
End Get
Set
If (String.Equals(Me._Variety, value) = false) Then
	Me._Variety = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VarCode", DbType:="VarChar(50)")>  _
Public Property VarCode() As String
Get
Return Me._VarCode
End Get
Set
If (String.Equals(Me._VarCode, value) = false) Then
	Me._VarCode = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Country", DbType:="NVarChar(100)")>  _
Public Property Country() As String
Get
Return Me._Country
End Get
Set
If (String.Equals(Me._Country, value) = false) Then
	Me._Country = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingName", DbType:="NVarChar(150)")>  _
Public Property TradingName() As String
Get
Return Me._TradingName
End Get
Set
If (String.Equals(Me._TradingName, value) = false) Then
	Me._TradingName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Paddock", DbType:="NVarChar(100)")>  _
Public Property Paddock() As String
Get
Return Me._Paddock
End Get
Set
If (String.Equals(Me._Paddock, value) = false) Then
	Me._Paddock = value
End If
End Set
End Property

''' <summary>
''' Int maps to Nullable(Of Integer) because the column allows NULL; this differs from the Int NOT
''' NULL columns further down, which use plain Integer.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Split", DbType:="Int")>  _
Public Property Split() As System.Nullable(Of Integer)
Get
Return Me._Split
End Get
Set
' Nullable.Equals returns True for two empty values and compares the contained integers otherwise,
' so 3 over 3 skips the write while Nothing over 3 or 3 over Nothing assigns.
If (Me._Split.Equals(value) = false) Then
	Me._Split = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Town", DbType:="NVarChar(50)")>  _
Public Property Town() As String
Get
Return Me._Town
End Get
Set
If (String.Equals(Me._Town, value) = false) Then
	Me._Town = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(50)")>  _
Public Property State() As String
Get
Return Me._State
End Get
Set
If (String.Equals(Me._State, value) = false) Then
	Me._State = value
End If
End Set
End Property

''' <summary>
''' DateTime maps to Nullable(Of Date), so a NULL sowing value leaves HasValue False rather than
''' producing Date.MinValue.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SowingDate", DbType:="DateTime")>  _
Public Property SowingDate() As System.Nullable(Of Date)
Get
Return Me._SowingDate
End Get
Set
' The comparison covers the empty case the same way as the integer properties: empty over empty is
' no change, any value against empty is a change.
If (Me._SowingDate.Equals(value) = false) Then
	Me._SowingDate = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HarvestDate", DbType:="DateTime")>  _
Public Property HarvestDate() As System.Nullable(Of Date)
Get
Return Me._HarvestDate
End Get
Set
If (Me._HarvestDate.Equals(value) = false) Then
	Me._HarvestDate = value
End If
End Set
End Property

''' <summary>
''' Float in SQL Server is a 64-bit floating value, so it maps to Double and keeps binary rounding;
''' for example 0.1 is held only approximately.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ha", DbType:="Float")>  _
Public Property ha() As System.Nullable(Of Double)
Get
Return Me._ha
End Get
Set
' Nullable(Of Double).Equals uses Double.Equals, which treats NaN as equal to NaN, so setting NaN
' over NaN skips the assignment even though NaN = NaN is False.
If (Me._ha.Equals(value) = false) Then
	Me._ha = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_thaExpected", DbType:="Float")>  _
Public Property thaExpected() As System.Nullable(Of Double)
Get
Return Me._thaExpected
End Get
Set
If (Me._thaExpected.Equals(value) = false) Then
	Me._thaExpected = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_kghaExpected", DbType:="Float")>  _
Public Property kghaExpected() As System.Nullable(Of Double)
Get
Return Me._kghaExpected
End Get
Set
' Values are stored exactly as delivered; no field in the class is computed from another, so any
' relation between the expected and target columns exists only in the data.
If (Me._kghaExpected.Equals(value) = false) Then
	Me._kghaExpected = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_kghaTarget", DbType:="Float")>  _
Public Property kghaTarget() As System.Nullable(Of Double)
Get
Return Me._kghaTarget
End Get
Set
If (Me._kghaTarget.Equals(value) = false) Then
	Me._kghaTarget = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_tonnesExpected", DbType:="Float")>  _
Public Property tonnesExpected() As System.Nullable(Of Double)
Get
Return Me._tonnesExpected
End Get
Set
If (Me._tonnesExpected.Equals(value) = false) Then
	Me._tonnesExpected = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_tonnesTarget", DbType:="Float")>  _
Public Property tonnesTarget() As System.Nullable(Of Double)
Get
Return Me._tonnesTarget
End Get
Set
If (Me._tonnesTarget.Equals(value) = false) Then
	Me._tonnesTarget = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TExpectedPotential", DbType:="Float")>  _
Public Property TExpectedPotential() As System.Nullable(Of Double)
Get
Return Me._TExpectedPotential
End Get
Set
If (Me._TExpectedPotential.Equals(value) = false) Then
	Me._TExpectedPotential = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TExpectedTarget", DbType:="Float")>  _
Public Property TExpectedTarget() As System.Nullable(Of Double)
Get
Return Me._TExpectedTarget
End Get
Set
If (Me._TExpectedTarget.Equals(value) = false) Then
	Me._TExpectedTarget = value
End If
End Set
End Property
End Class

''' <summary>
''' A two-column row: a text key and a text payload, both nullable strings.
''' </summary>
Public Class getRecommendedRatesXMLForSSTResult

Private _EventID As String

Private _RecoXML As String

Public Sub New()
MyBase.New
End Sub

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EventID", DbType:="VarChar(100)")>  _
Public Property EventID() As String
Get
Return Me._EventID
End Get
Set
If (String.Equals(Me._EventID, value) = false) Then
	Me._EventID = value
End If
End Set
End Property

''' <summary>
''' VarChar(MAX) places no length limit on the column, so the property may hold a very large string;
''' it is kept as raw text and not parsed here.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecoXML", DbType:="VarChar(MAX)")>  _
Public Property RecoXML() As String
Get
Return Me._RecoXML
End Get
Set
If (String.Equals(Me._RecoXML, value) = false) Then
	Me._RecoXML = value
End If
End Set
End Property
End Class

''' <summary>
''' A five-column row in which only the fill quantity is declared NOT NULL.
''' </summary>
Public Class SP_PO_List_StatusResult

Private _PurchaseOrderNo As String

Private _LabName As String

Private _OrderQty As System.Nullable(Of Integer)

''' <summary>
''' Plain Integer, not Nullable, matching the NOT NULL column; a new instance starts at 0 until a
''' value is loaded or set.
''' </summary>
Private _FillQty As Integer

Private _poDate As System.Nullable(Of Date)

Public Sub New()
MyBase.New
End Sub

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseOrderNo", DbType:="VarChar(20)")>  _
Public Property PurchaseOrderNo() As String
Get
Return Me._PurchaseOrderNo
End Get
Set
If (String.Equals(Me._PurchaseOrderNo, value) = false) Then
	Me._PurchaseOrderNo = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabName", DbType:="VarChar(50)")>  _
Public Property LabName() As String
Get
Return Me._LabName
End Get
Set
If (String.Equals(Me._LabName, value) = false) Then
	Me._LabName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrderQty", DbType:="Int")>  _
Public Property OrderQty() As System.Nullable(Of Integer)
Get
Return Me._OrderQty
End Get
Set
If (Me._OrderQty.Equals(value) = false) Then
	Me._OrderQty = value
End If
End Set
End Property

''' <summary>
''' "Int NOT NULL" is why this property uses Integer; changing it to Nullable would also require the
''' DbType to allow NULL to stay consistent.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FillQty", DbType:="Int NOT NULL")>  _
Public Property FillQty() As Integer
Get
Return Me._FillQty
End Get
Set
' Non-nullable values are compared with = instead of Equals; for Integer the two give the same
' result.
If ((Me._FillQty = value)  _
			= false) Then
	Me._FillQty = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_poDate", DbType:="DateTime")>  _
Public Property poDate() As System.Nullable(Of Date)
Get
Return Me._poDate
End Get
Set
If (Me._poDate.Equals(value) = false) Then
	Me._poDate = value
End If
End Set
End Property
End Class

''' <summary>
''' A row of nineteen columns mixing nullable and non-nullable keys, text and dates, with two
''' required text columns marked CanBeNull false.
''' </summary>
Public Class SP_Labtest_ListResult

''' <summary>
''' Nullable here, whereas the same-named column in SP_WC_POItemsResult is Int NOT NULL, so the two
''' classes are not interchangeable for this value.
''' </summary>
Private _LabTestPreloggedID As System.Nullable(Of Integer)

Private _LabTestID As Integer

Private _Barcode As String

Private _PurchaseOrderNo As String

Private _Product As String

Private _PaddockName As String

Private _FarmName As String

Private _TradingName As String

Private _Description As String

Private _ParentLabTestPreloggedID As System.Nullable(Of Integer)

''' <summary>
''' Plain Date because the column is NOT NULL; an instance built in code without setting it holds
''' Date.MinValue.
''' </summary>
Private _SampleDate As Date

Private _DateCreated As System.Nullable(Of Date)

Private _EvaluationID As System.Nullable(Of Integer)

Private _SampleDepthFrom As System.Nullable(Of Decimal)

Private _SampleDepthTo As System.Nullable(Of Decimal)

Private _Status As String

Private _Parent As String

Private _RecoCount As System.Nullable(Of Integer)

Private _Association As System.Nullable(Of Integer)

Public Sub New()
MyBase.New
End Sub

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestPreloggedID", DbType:="Int")>  _
Public Property LabTestPreloggedID() As System.Nullable(Of Integer)
Get
Return Me._LabTestPreloggedID
End Get
Set
If (Me._LabTestPreloggedID.Equals(value) = false) Then
	Me._LabTestPreloggedID = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int NOT NULL")>  _
Public Property LabTestID() As Integer
Get
Return Me._LabTestID
End Get
Set
If ((Me._LabTestID = value)  _
			= false) Then
	Me._LabTestID = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Barcode", DbType:="VarChar(20)")>  _
Public Property Barcode() As String
Get
Return Me._Barcode
End Get
Set
If (String.Equals(Me._Barcode, value) = false) Then
	Me._Barcode = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseOrderNo", DbType:="VarChar(20)")>  _
Public Property PurchaseOrderNo() As String
Get
Return Me._PurchaseOrderNo
End Get
Set
If (String.Equals(Me._PurchaseOrderNo, value) = false) Then
	Me._PurchaseOrderNo = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Product", DbType:="VarChar(10)")>  _
Public Property Product() As String
Get
Return Me._Product
End Get
Set
If (String.Equals(Me._Product, value) = false) Then
	Me._Product = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockName", DbType:="VarChar(100)")>  _
Public Property PaddockName() As String
Get
Return Me._PaddockName
End Get
Set
If (String.Equals(Me._PaddockName, value) = false) Then
	Me._PaddockName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FarmName", DbType:="VarChar(100)")>  _
Public Property FarmName() As String
Get
Return Me._FarmName
End Get
Set
If (String.Equals(Me._FarmName, value) = false) Then
	Me._FarmName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingName", DbType:="VarChar(100)")>  _
Public Property TradingName() As String
Get
Return Me._TradingName
End Get
Set
If (String.Equals(Me._TradingName, value) = false) Then
	Me._TradingName = value
End If
End Set
End Property

''' <summary>
''' CanBeNull false states that the column never yields NULL; the String type itself can still be
''' set to Nothing from code, since the setter does not check.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="VarChar(20) NOT NULL", CanBeNull:=false)>  _
Public Property Description() As String
Get
Return Me._Description
End Get
Set
If (String.Equals(Me._Description, value) = false) Then
	Me._Description = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ParentLabTestPreloggedID", DbType:="Int")>  _
Public Property ParentLabTestPreloggedID() As System.Nullable(Of Integer)
Get
Return Me._ParentLabTestPreloggedID
End Get
Set
If (Me._ParentLabTestPreloggedID.Equals(value) = false) Then
	Me._ParentLabTestPreloggedID = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDate", DbType:="DateTime NOT NULL")>  _
Public Property SampleDate() As Date
Get
Return Me._SampleDate
End Get
Set
' Date equality compares ticks only, so two values at the same instant but with different Kind are
' treated as equal and the field keeps its original Kind.
If ((Me._SampleDate = value)  _
			= false) Then
	Me._SampleDate = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime")>  _
Public Property DateCreated() As System.Nullable(Of Date)
Get
Return Me._DateCreated
End Get
Set
If (Me._DateCreated.Equals(value) = false) Then
	Me._DateCreated = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EvaluationID", DbType:="Int")>  _
Public Property EvaluationID() As System.Nullable(Of Integer)
Get
Return Me._EvaluationID
End Get
Set
If (Me._EvaluationID.Equals(value) = false) Then
	Me._EvaluationID = value
End If
End Set
End Property

''' <summary>
''' Decimal(18,2) allows up to 16 digits before the point and 2 after, so 1234.56 fits exactly; the
''' setter itself does not round or limit scale.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDepthFrom", DbType:="Decimal(18,2)")>  _
Public Property SampleDepthFrom() As System.Nullable(Of Decimal)
Get
Return Me._SampleDepthFrom
End Get
Set
' Decimal.Equals ignores trailing zeros, so setting 1.00 over a stored 1.0 counts as no change and
' the field keeps the 1.0 representation, which shows when formatted.
If (Me._SampleDepthFrom.Equals(value) = false) Then
	Me._SampleDepthFrom = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDepthTo", DbType:="Decimal(18,2)")>  _
Public Property SampleDepthTo() As System.Nullable(Of Decimal)
Get
Return Me._SampleDepthTo
End Get
Set
If (Me._SampleDepthTo.Equals(value) = false) Then
	Me._SampleDepthTo = value
End If
End Set
End Property

''' <summary>
''' Status is required and at most 9 characters here, while SP_WC_POItemsResult declares its Status
''' as VarChar(8); the length is not enforced by the setter.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Status", DbType:="VarChar(9) NOT NULL", CanBeNull:=false)>  _
Public Property Status() As String
Get
Return Me._Status
End Get
Set
If (String.Equals(Me._Status, value) = false) Then
	Me._Status = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Parent", DbType:="VarChar(20)")>  _
Public Property Parent() As String
Get
Return Me._Parent
End Get
Set
If (String.Equals(Me._Parent, value) = false) Then
	Me._Parent = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecoCount", DbType:="Int")>  _
Public Property RecoCount() As System.Nullable(Of Integer)
Get
Return Me._RecoCount
End Get
Set
If (Me._RecoCount.Equals(value) = false) Then
	Me._RecoCount = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Association", DbType:="Int")>  _
Public Property Association() As System.Nullable(Of Integer)
Get
Return Me._Association
End Get
Set
If (Me._Association.Equals(value) = false) Then
	Me._Association = value
End If
End Set
End Property
End Class

''' <summary>
''' A row of eleven columns where the two Int ids and the name are NOT NULL and the rest may be
''' NULL.
''' </summary>
Public Class SP_Recommendation_ListResult

Private _RecommendationID As Integer

Private _RecommendationName As String

Private _AdviserID As Integer

Private _AdviserName As String

Private _TradingName As String

Private _Farm As String

Private _Paddock As String

Private _Evaluation As String

Private _Barcode As String

Private _DateCreated As System.Nullable(Of Date)

Private _DateModified As System.Nullable(Of Date)

Public Sub New()
MyBase.New
End Sub

''' <summary>
''' Non-nullable id; unset instances report 0, which cannot be told apart from a real 0 without
''' other columns.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationID", DbType:="Int NOT NULL")>  _
Public Property RecommendationID() As Integer
Get
Return Me._RecommendationID
End Get
Set
If ((Me._RecommendationID = value)  _
			= false) Then
	Me._RecommendationID = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
Public Property RecommendationName() As String
Get
Return Me._RecommendationName
End Get
Set
If (String.Equals(Me._RecommendationName, value) = false) Then
	Me._RecommendationName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserID", DbType:="Int NOT NULL")>  _
Public Property AdviserID() As Integer
Get
Return Me._AdviserID
End Get
Set
If ((Me._AdviserID = value)  _
			= false) Then
	Me._AdviserID = value
End If
End Set
End Property

''' <summary>
''' VarChar(101) is the declared column width only; strings of any length are accepted by this
''' property.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserName", DbType:="VarChar(101)")>  _
Public Property AdviserName() As String
Get
Return Me._AdviserName
End Get
Set
If (String.Equals(Me._AdviserName, value) = false) Then
	Me._AdviserName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingName", DbType:="VarChar(100)")>  _
Public Property TradingName() As String
Get
Return Me._TradingName
End Get
Set
If (String.Equals(Me._TradingName, value) = false) Then
	Me._TradingName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Farm", DbType:="VarChar(100)")>  _
Public Property Farm() As String
Get
Return Me._Farm
End Get
Set
If (String.Equals(Me._Farm, value) = false) Then
	Me._Farm = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Paddock", DbType:="VarChar(100)")>  _
Public Property Paddock() As String
Get
Return Me._Paddock
End Get
Set
If (String.Equals(Me._Paddock, value) = false) Then
	Me._Paddock = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Evaluation", DbType:="VarChar(80)")>  _
Public Property Evaluation() As String
Get
Return Me._Evaluation
End Get
Set
If (String.Equals(Me._Evaluation, value) = false) Then
	Me._Evaluation = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Barcode", DbType:="VarChar(20)")>  _
Public Property Barcode() As String
Get
Return Me._Barcode
End Get
Set
If (String.Equals(Me._Barcode, value) = false) Then
	Me._Barcode = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime")>  _
Public Property DateCreated() As System.Nullable(Of Date)
Get
Return Me._DateCreated
End Get
Set
If (Me._DateCreated.Equals(value) = false) Then
	Me._DateCreated = value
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
	Me._DateModified = value
End If
End Set
End Property
End Class

''' <summary>
''' A row of eleven columns; its key is non-nullable here, and its lab test id is nullable, the
''' reverse of SP_Labtest_ListResult.
''' </summary>
Public Class SP_WC_POItemsResult

''' <summary>
''' Int NOT NULL, so this class always carries an integer key, 0 on a fresh instance.
''' </summary>
Private _LabTestPreloggedID As Integer

Private _ParentBarcode As String

Private _Product As String

Private _Paddock As String

Private _Farm As String

Private _TradingName As String

Private _EvaluationName As String

Private _EvaluationID As System.Nullable(Of Integer)

Private _PaddockID As System.Nullable(Of Integer)

Private _Status As String

''' <summary>
''' Nullable, so a row may have no lab test id; compare with the Int NOT NULL LabTestID in
''' SP_Labtest_ListResult.
''' </summary>
Private _LabTestID As System.Nullable(Of Integer)

Public Sub New()
MyBase.New
End Sub

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestPreloggedID", DbType:="Int NOT NULL")>  _
Public Property LabTestPreloggedID() As Integer
Get
Return Me._LabTestPreloggedID
End Get
Set
If ((Me._LabTestPreloggedID = value)  _
			= false) Then
	Me._LabTestPreloggedID = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ParentBarcode", DbType:="VarChar(20)")>  _
Public Property ParentBarcode() As String
Get
Return Me._ParentBarcode
End Get
Set
If (String.Equals(Me._ParentBarcode, value) = false) Then
	Me._ParentBarcode = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Product", DbType:="VarChar(10)")>  _
Public Property Product() As String
Get
Return Me._Product
End Get
Set
If (String.Equals(Me._Product, value) = false) Then
	Me._Product = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Paddock", DbType:="VarChar(100)")>  _
Public Property Paddock() As String
Get
Return Me._Paddock
End Get
Set
If (String.Equals(Me._Paddock, value) = false) Then
	Me._Paddock = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Farm", DbType:="VarChar(100)")>  _
Public Property Farm() As String
Get
Return Me._Farm
End Get
Set
If (String.Equals(Me._Farm, value) = false) Then
	Me._Farm = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingName", DbType:="VarChar(100)")>  _
Public Property TradingName() As String
Get
Return Me._TradingName
End Get
Set
If (String.Equals(Me._TradingName, value) = false) Then
	Me._TradingName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EvaluationName", DbType:="VarChar(80)")>  _
Public Property EvaluationName() As String
Get
Return Me._EvaluationName
End Get
Set
If (String.Equals(Me._EvaluationName, value) = false) Then
	Me._EvaluationName = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EvaluationID", DbType:="Int")>  _
Public Property EvaluationID() As System.Nullable(Of Integer)
Get
Return Me._EvaluationID
End Get
Set
If (Me._EvaluationID.Equals(value) = false) Then
	Me._EvaluationID = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockID", DbType:="Int")>  _
Public Property PaddockID() As System.Nullable(Of Integer)
Get
Return Me._PaddockID
End Get
Set
If (Me._PaddockID.Equals(value) = false) Then
	Me._PaddockID = value
End If
End Set
End Property

''' <summary>
''' Required text of at most 8 characters as declared; Nothing can still be assigned from code.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Status", DbType:="VarChar(8) NOT NULL", CanBeNull:=false)>  _
Public Property Status() As String
Get
Return Me._Status
End Get
Set
If (String.Equals(Me._Status, value) = false) Then
	Me._Status = value
End If
End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int")>  _
Public Property LabTestID() As System.Nullable(Of Integer)
Get
Return Me._LabTestID
End Get
Set
If (Me._LabTestID.Equals(value) = false) Then
	Me._LabTestID = value
End If
End Set
End Property
End Class

''' <summary>
''' Holds a single nullable integer, the only column of its result set.
''' </summary>
Public Class SP_CornerPost_GetID_ByTableResult

Private _Column1 As System.Nullable(Of Integer)

Public Sub New()
MyBase.New
End Sub

''' <summary>
''' The attribute gives the column no name, so its one Int value is exposed under the property name
''' Column1.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="", Storage:="_Column1", DbType:="Int")>  _
Public Property Column1() As System.Nullable(Of Integer)
Get
Return Me._Column1
End Get
Set
' An empty value stays empty and an equal integer is not rewritten; any other value replaces the
' field.
If (Me._Column1.Equals(value) = false) Then
	Me._Column1 = value
End If
End Set
End Property
End Class

''' <summary>
''' Same shape as SP_CornerPost_GetID_ByTableResult: one nullable Int exposed as Column1, with no
''' shared type between the two.
''' </summary>
Public Class getUniqueIDByTableResult

Private _Column1 As System.Nullable(Of Integer)

Public Sub New()
MyBase.New
End Sub

''' <summary>
''' Int without NOT NULL, so a NULL result leaves Column1 without a value and callers must check
''' HasValue before using it.
''' </summary>
<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="", Storage:="_Column1", DbType:="Int")>  _
Public Property Column1() As System.Nullable(Of Integer)
Get
Return Me._Column1
End Get
Set
If (Me._Column1.Equals(value) = false) Then
	Me._Column1 = value
End If
End Set
End Property
End Class
