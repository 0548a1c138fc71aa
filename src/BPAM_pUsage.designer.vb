Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_pUsage")>  _
Public Class BPAM_pUsage
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralpUsageID As Integer
	
	Private _UserID As Integer
	
	Private _ClientFileName As String
	
	Private _ID As Integer
	
	Private _Pad_Number As System.Nullable(Of Integer)
	
	Private _Year As System.Nullable(Of Integer)
	
	Private _split As System.Nullable(Of Integer)
	
	Private _Season As System.Nullable(Of Integer)
	
	Private _CropID As System.Nullable(Of Integer)
	
	Private _VarID As System.Nullable(Of Integer)
	
	Private _area As System.Nullable(Of Double)
	
	Private _seedrate As System.Nullable(Of Double)
	
	Private _cost As System.Nullable(Of Double)
	
	Private _Y1 As System.Nullable(Of Double)
	
	Private _Y2 As System.Nullable(Of Double)
	
	Private _Y3 As System.Nullable(Of Double)
	
	Private _P1 As System.Nullable(Of Double)
	
	Private _P2 As System.Nullable(Of Double)
	
	Private _P3 As System.Nullable(Of Double)
	
	Private _Retain As System.Nullable(Of Double)
	
	Private _Grade As System.Nullable(Of Boolean)
	
	Private _Dress As System.Nullable(Of Boolean)
	
	Private _Pasture As System.Nullable(Of Boolean)
	
	Private _Summer As System.Nullable(Of Boolean)
	
	Private _Blend As System.Nullable(Of Boolean)
	
	Private _Irrig As System.Nullable(Of Boolean)
	
	Private _TGrade As String
	
	Private _SeedDate As System.Nullable(Of Date)
	
	Private _code As String
	
	Private _footnote As String
	
	Private _PadNotes As String
	
	Private _padLink As System.Nullable(Of Integer)
	
	Private _uSown As System.Nullable(Of Boolean)
	
	Private _Share As System.Nullable(Of Double)
	
	Private _hDate As System.Nullable(Of Date)
	
	Private _zoneShp As System.Data.Linq.Binary
	
	Private _fShare As System.Nullable(Of Double)
	
	Private _cShare As System.Nullable(Of Double)
	
	Private _oShare As System.Nullable(Of Double)
	
	Private _iShare As System.Nullable(Of Double)
	
	Private _sMoist As System.Nullable(Of Double)
	
	Private _hMoist As System.Nullable(Of Double)
	
	Private _sowDate As System.Nullable(Of Date)
	
	Private _FactorTill As System.Nullable(Of Double)
	
	Private _FactorBurn As System.Nullable(Of Double)
	
	Private _FactorRemove As System.Nullable(Of Double)
	
	Private _sfID As System.Nullable(Of Integer)
	
	Private _Hort As System.Nullable(Of Boolean)
	
	Private _hUnits As String
	
	Private _rSpc As System.Nullable(Of Double)
	
	Private _pSpc As System.Nullable(Of Double)
	
	Private _PackType As String
	
	Private _Perm As System.Nullable(Of Boolean)
	
	Private _permFromDate As System.Nullable(Of Date)
	
	Private _permToDate As System.Nullable(Of Date)
	
	Private _DateModified As System.Nullable(Of Date)
	
	Private _UniqueRefLocal As System.Nullable(Of System.Guid)
	
	Private _IsActive As Boolean
	
	Private _ClientFileNameGUID As String
	
	Private _GroupTag As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralpUsageID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property CentralpUsageID() As Integer
		Get
			Return Me._CentralpUsageID
		End Get
		Set
			If ((Me._CentralpUsageID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralpUsageID = value
				Me.SendPropertyChanged("CentralpUsageID")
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
			If (String.Equals(Me._ClientFileName, value) = false) Then
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL")>  _
	Public Property ID() As Integer
		Get
			Return Me._ID
		End Get
		Set
			If ((Me._ID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ID = value
				Me.SendPropertyChanged("ID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pad_Number", DbType:="Int")>  _
	Public Property Pad_Number() As System.Nullable(Of Integer)
		Get
			Return Me._Pad_Number
		End Get
		Set
			If (Me._Pad_Number.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Pad_Number = value
				Me.SendPropertyChanged("Pad_Number")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>  _
	Public Property Year() As System.Nullable(Of Integer)
		Get
			Return Me._Year
		End Get
		Set
			If (Me._Year.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Year = value
				Me.SendPropertyChanged("Year")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_split", DbType:="Int")>  _
	Public Property split() As System.Nullable(Of Integer)
		Get
			Return Me._split
		End Get
		Set
			If (Me._split.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._split = value
				Me.SendPropertyChanged("split")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Season", DbType:="Int")>  _
	Public Property Season() As System.Nullable(Of Integer)
		Get
			Return Me._Season
		End Get
		Set
			If (Me._Season.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Season = value
				Me.SendPropertyChanged("Season")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropID", DbType:="Int")>  _
	Public Property CropID() As System.Nullable(Of Integer)
		Get
			Return Me._CropID
		End Get
		Set
			If (Me._CropID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CropID = value
				Me.SendPropertyChanged("CropID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VarID", DbType:="Int")>  _
	Public Property VarID() As System.Nullable(Of Integer)
		Get
			Return Me._VarID
		End Get
		Set
			If (Me._VarID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._VarID = value
				Me.SendPropertyChanged("VarID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_area", DbType:="Float")>  _
	Public Property area() As System.Nullable(Of Double)
		Get
			Return Me._area
		End Get
		Set
			If (Me._area.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._area = value
				Me.SendPropertyChanged("area")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_seedrate", DbType:="Float")>  _
	Public Property seedrate() As System.Nullable(Of Double)
		Get
			Return Me._seedrate
		End Get
		Set
			If (Me._seedrate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._seedrate = value
				Me.SendPropertyChanged("seedrate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_cost", DbType:="Float")>  _
	Public Property cost() As System.Nullable(Of Double)
		Get
			Return Me._cost
		End Get
		Set
			If (Me._cost.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._cost = value
				Me.SendPropertyChanged("cost")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Y1", DbType:="Float")>  _
	Public Property Y1() As System.Nullable(Of Double)
		Get
			Return Me._Y1
		End Get
		Set
			If (Me._Y1.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Y1 = value
				Me.SendPropertyChanged("Y1")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Y2", DbType:="Float")>  _
	Public Property Y2() As System.Nullable(Of Double)
		Get
			Return Me._Y2
		End Get
		Set
			If (Me._Y2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Y2 = value
				Me.SendPropertyChanged("Y2")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Y3", DbType:="Float")>  _
	Public Property Y3() As System.Nullable(Of Double)
		Get
			Return Me._Y3
		End Get
		Set
			If (Me._Y3.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Y3 = value
				Me.SendPropertyChanged("Y3")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P1", DbType:="Float")>  _
	Public Property P1() As System.Nullable(Of Double)
		Get
			Return Me._P1
		End Get
		Set
			If (Me._P1.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._P1 = value
				Me.SendPropertyChanged("P1")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P2", DbType:="Float")>  _
	Public Property P2() As System.Nullable(Of Double)
		Get
			Return Me._P2
		End Get
		Set
			If (Me._P2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._P2 = value
				Me.SendPropertyChanged("P2")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_P3", DbType:="Float")>  _
	Public Property P3() As System.Nullable(Of Double)
		Get
			Return Me._P3
		End Get
		Set
			If (Me._P3.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._P3 = value
				Me.SendPropertyChanged("P3")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Retain", DbType:="Float")>  _
	Public Property Retain() As System.Nullable(Of Double)
		Get
			Return Me._Retain
		End Get
		Set
			If (Me._Retain.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Retain = value
				Me.SendPropertyChanged("Retain")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Grade", DbType:="Bit")>  _
	Public Property Grade() As System.Nullable(Of Boolean)
		Get
			Return Me._Grade
		End Get
		Set
			If (Me._Grade.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Grade = value
				Me.SendPropertyChanged("Grade")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Dress", DbType:="Bit")>  _
	Public Property Dress() As System.Nullable(Of Boolean)
		Get
			Return Me._Dress
		End Get
		Set
			If (Me._Dress.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Dress = value
				Me.SendPropertyChanged("Dress")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pasture", DbType:="Bit")>  _
	Public Property Pasture() As System.Nullable(Of Boolean)
		Get
			Return Me._Pasture
		End Get
		Set
			If (Me._Pasture.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Pasture = value
				Me.SendPropertyChanged("Pasture")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Summer", DbType:="Bit")>  _
	Public Property Summer() As System.Nullable(Of Boolean)
		Get
			Return Me._Summer
		End Get
		Set
			If (Me._Summer.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Summer = value
				Me.SendPropertyChanged("Summer")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Blend", DbType:="Bit")>  _
	Public Property Blend() As System.Nullable(Of Boolean)
		Get
			Return Me._Blend
		End Get
		Set
			If (Me._Blend.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Blend = value
				Me.SendPropertyChanged("Blend")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Irrig", DbType:="Bit")>  _
	Public Property Irrig() As System.Nullable(Of Boolean)
		Get
			Return Me._Irrig
		End Get
		Set
			If (Me._Irrig.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Irrig = value
				Me.SendPropertyChanged("Irrig")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TGrade", DbType:="NVarChar(50)")>  _
	Public Property TGrade() As String
		Get
			Return Me._TGrade
		End Get
		Set
			If (String.Equals(Me._TGrade, value) = false) Then
				Me.SendPropertyChanging
				Me._TGrade = value
				Me.SendPropertyChanged("TGrade")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SeedDate", DbType:="DateTime")>  _
	Public Property SeedDate() As System.Nullable(Of Date)
		Get
			Return Me._SeedDate
		End Get
		Set
			If (Me._SeedDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SeedDate = value
				Me.SendPropertyChanged("SeedDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_code", DbType:="NVarChar(5)")>  _
	Public Property code() As String
		Get
			Return Me._code
		End Get
		Set
			If (String.Equals(Me._code, value) = false) Then
				Me.SendPropertyChanging
				Me._code = value
				Me.SendPropertyChanged("code")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_footnote", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property footnote() As String
		Get
			Return Me._footnote
		End Get
		Set
			If (String.Equals(Me._footnote, value) = false) Then
				Me.SendPropertyChanging
				Me._footnote = value
				Me.SendPropertyChanged("footnote")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PadNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PadNotes() As String
		Get
			Return Me._PadNotes
		End Get
		Set
			If (String.Equals(Me._PadNotes, value) = false) Then
				Me.SendPropertyChanging
				Me._PadNotes = value
				Me.SendPropertyChanged("PadNotes")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_padLink", DbType:="Int")>  _
	Public Property padLink() As System.Nullable(Of Integer)
		Get
			Return Me._padLink
		End Get
		Set
			If (Me._padLink.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._padLink = value
				Me.SendPropertyChanged("padLink")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_uSown", DbType:="Bit")>  _
	Public Property uSown() As System.Nullable(Of Boolean)
		Get
			Return Me._uSown
		End Get
		Set
			If (Me._uSown.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._uSown = value
				Me.SendPropertyChanged("uSown")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Share", DbType:="Float")>  _
	Public Property Share() As System.Nullable(Of Double)
		Get
			Return Me._Share
		End Get
		Set
			If (Me._Share.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Share = value
				Me.SendPropertyChanged("Share")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_hDate", DbType:="DateTime")>  _
	Public Property hDate() As System.Nullable(Of Date)
		Get
			Return Me._hDate
		End Get
		Set
			If (Me._hDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._hDate = value
				Me.SendPropertyChanged("hDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_zoneShp", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property zoneShp() As System.Data.Linq.Binary
		Get
			Return Me._zoneShp
		End Get
		Set
			If (Object.Equals(Me._zoneShp, value) = false) Then
				Me.SendPropertyChanging
				Me._zoneShp = value
				Me.SendPropertyChanged("zoneShp")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_fShare", DbType:="Float")>  _
	Public Property fShare() As System.Nullable(Of Double)
		Get
			Return Me._fShare
		End Get
		Set
			If (Me._fShare.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._fShare = value
				Me.SendPropertyChanged("fShare")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_cShare", DbType:="Float")>  _
	Public Property cShare() As System.Nullable(Of Double)
		Get
			Return Me._cShare
		End Get
		Set
			If (Me._cShare.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._cShare = value
				Me.SendPropertyChanged("cShare")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_oShare", DbType:="Float")>  _
	Public Property oShare() As System.Nullable(Of Double)
		Get
			Return Me._oShare
		End Get
		Set
			If (Me._oShare.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._oShare = value
				Me.SendPropertyChanged("oShare")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_iShare", DbType:="Float")>  _
	Public Property iShare() As System.Nullable(Of Double)
		Get
			Return Me._iShare
		End Get
		Set
			If (Me._iShare.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._iShare = value
				Me.SendPropertyChanged("iShare")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_sMoist", DbType:="Float")>  _
	Public Property sMoist() As System.Nullable(Of Double)
		Get
			Return Me._sMoist
		End Get
		Set
			If (Me._sMoist.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._sMoist = value
				Me.SendPropertyChanged("sMoist")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_hMoist", DbType:="Float")>  _
	Public Property hMoist() As System.Nullable(Of Double)
		Get
			Return Me._hMoist
		End Get
		Set
			If (Me._hMoist.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._hMoist = value
				Me.SendPropertyChanged("hMoist")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_sowDate", DbType:="DateTime")>  _
	Public Property sowDate() As System.Nullable(Of Date)
		Get
			Return Me._sowDate
		End Get
		Set
			If (Me._sowDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._sowDate = value
				Me.SendPropertyChanged("sowDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FactorTill", DbType:="Float")>  _
	Public Property FactorTill() As System.Nullable(Of Double)
		Get
			Return Me._FactorTill
		End Get
		Set
			If (Me._FactorTill.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FactorTill = value
				Me.SendPropertyChanged("FactorTill")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FactorBurn", DbType:="Float")>  _
	Public Property FactorBurn() As System.Nullable(Of Double)
		Get
			Return Me._FactorBurn
		End Get
		Set
			If (Me._FactorBurn.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FactorBurn = value
				Me.SendPropertyChanged("FactorBurn")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FactorRemove", DbType:="Float")>  _
	Public Property FactorRemove() As System.Nullable(Of Double)
		Get
			Return Me._FactorRemove
		End Get
		Set
			If (Me._FactorRemove.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FactorRemove = value
				Me.SendPropertyChanged("FactorRemove")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_sfID", DbType:="Int")>  _
	Public Property sfID() As System.Nullable(Of Integer)
		Get
			Return Me._sfID
		End Get
		Set
			If (Me._sfID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._sfID = value
				Me.SendPropertyChanged("sfID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Hort", DbType:="Bit")>  _
	Public Property Hort() As System.Nullable(Of Boolean)
		Get
			Return Me._Hort
		End Get
		Set
			If (Me._Hort.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Hort = value
				Me.SendPropertyChanged("Hort")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_hUnits", DbType:="NVarChar(15)")>  _
	Public Property hUnits() As String
		Get
			Return Me._hUnits
		End Get
		Set
			If (String.Equals(Me._hUnits, value) = false) Then
				Me.SendPropertyChanging
				Me._hUnits = value
				Me.SendPropertyChanged("hUnits")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rSpc", DbType:="Float")>  _
	Public Property rSpc() As System.Nullable(Of Double)
		Get
			Return Me._rSpc
		End Get
		Set
			If (Me._rSpc.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._rSpc = value
				Me.SendPropertyChanged("rSpc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_pSpc", DbType:="Float")>  _
	Public Property pSpc() As System.Nullable(Of Double)
		Get
			Return Me._pSpc
		End Get
		Set
			If (Me._pSpc.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._pSpc = value
				Me.SendPropertyChanged("pSpc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PackType", DbType:="NVarChar(15)")>  _
	Public Property PackType() As String
		Get
			Return Me._PackType
		End Get
		Set
			If (String.Equals(Me._PackType, value) = false) Then
				Me.SendPropertyChanging
				Me._PackType = value
				Me.SendPropertyChanged("PackType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perm", Name:="[Perm]", DbType:="Bit")>  _
	Public Property Perm() As System.Nullable(Of Boolean)
		Get
			Return Me._Perm
		End Get
		Set
			If (Me._Perm.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Perm = value
				Me.SendPropertyChanged("Perm")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_permFromDate", DbType:="DateTime")>  _
	Public Property permFromDate() As System.Nullable(Of Date)
		Get
			Return Me._permFromDate
		End Get
		Set
			If (Me._permFromDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._permFromDate = value
				Me.SendPropertyChanged("permFromDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_permToDate", DbType:="DateTime")>  _
	Public Property permToDate() As System.Nullable(Of Date)
		Get
			Return Me._permToDate
		End Get
		Set
			If (Me._permToDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._permToDate = value
				Me.SendPropertyChanged("permToDate")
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GroupTag", DbType:="NVarChar(25)")>  _
	Public Property GroupTag() As String
		Get
			Return Me._GroupTag
		End Get
		Set
			If (String.Equals(Me._GroupTag, value) = false) Then
				Me.SendPropertyChanging
				Me._GroupTag = value
				Me.SendPropertyChanged("GroupTag")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
