Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.RecommendationCSBP")>  _
Partial Public Class RecommendationCSBP
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralRecommendationID As Integer
	
	Private _UserID As Integer
	
	Private _RecommendationID As Integer
	
	Private _VRTCompound As Boolean
	
	Private _PatchOutTDFertilizers As Boolean
	
	Private _PatchOutTDAmendments As Boolean
	
	Private _VRTTDFertilizers As Boolean
	
	Private _VRTTDAmendments As Boolean
	
	Private _PastFertilizerUse As String
	
	Private _OriginalVegetation As String
	
	Private _IrrigationUsed As Boolean
	
	Private _FoliarSpray3Month As Boolean
	
	Private _FertilizerAmendment3Month As Boolean
	
	Private _GrowthProblemsObserved As Boolean
	
	Private _DateCreated As Date
	
	Private _DateModified As Date
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	Private _AddFert As Boolean
	
	Private _AddFertVRT As Boolean
	
	Private _Foliar As Boolean
	
	Private _FoliarPatchOut As Boolean
	
	Private _FertAmendThisSeason As String
	
	Private _FertHerbInLastMonth As String
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	
	Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
	End Sub
	
	Partial Private Sub OnCreated()
	End Sub
	
	Partial Private Sub OnCentralRecommendationIDChanging(ByVal value As Integer)
	End Sub
	
	Partial Private Sub OnCentralRecommendationIDChanged()
	End Sub
	
	Partial Private Sub OnUserIDChanging(ByVal value As Integer)
	End Sub
	
	Partial Private Sub OnUserIDChanged()
	End Sub
	
	Partial Private Sub OnRecommendationIDChanging(ByVal value As Integer)
	End Sub
	
	Partial Private Sub OnRecommendationIDChanged()
	End Sub
	
	Partial Private Sub OnVRTCompoundChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnVRTCompoundChanged()
	End Sub
	
	Partial Private Sub OnPatchOutTDFertilizersChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnPatchOutTDFertilizersChanged()
	End Sub
	
	Partial Private Sub OnPatchOutTDAmendmentsChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnPatchOutTDAmendmentsChanged()
	End Sub
	
	Partial Private Sub OnVRTTDFertilizersChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnVRTTDFertilizersChanged()
	End Sub
	
	Partial Private Sub OnVRTTDAmendmentsChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnVRTTDAmendmentsChanged()
	End Sub
	
	Partial Private Sub OnPastFertilizerUseChanging(ByVal value As String)
	End Sub
	
	Partial Private Sub OnPastFertilizerUseChanged()
	End Sub
	
	Partial Private Sub OnOriginalVegetationChanging(ByVal value As String)
	End Sub
	
	Partial Private Sub OnOriginalVegetationChanged()
	End Sub
	
	Partial Private Sub OnIrrigationUsedChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnIrrigationUsedChanged()
	End Sub
	
	Partial Private Sub OnFoliarSpray3MonthChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnFoliarSpray3MonthChanged()
	End Sub
	
	Partial Private Sub OnFertilizerAmendment3MonthChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnFertilizerAmendment3MonthChanged()
	End Sub
	
	Partial Private Sub OnGrowthProblemsObservedChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnGrowthProblemsObservedChanged()
	End Sub
	
	Partial Private Sub OnDateCreatedChanging(ByVal value As Date)
	End Sub
	
	Partial Private Sub OnDateCreatedChanged()
	End Sub
	
	Partial Private Sub OnDateModifiedChanging(ByVal value As Date)
	End Sub
	
	Partial Private Sub OnDateModifiedChanged()
	End Sub
	
	Partial Private Sub OnUpdateVerChanging(ByVal value As System.Data.Linq.Binary)
	End Sub
	
	Partial Private Sub OnUpdateVerChanged()
	End Sub
	
	Partial Private Sub OnAddFertChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnAddFertChanged()
	End Sub
	
	Partial Private Sub OnAddFertVRTChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnAddFertVRTChanged()
	End Sub
	
	Partial Private Sub OnFoliarChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnFoliarChanged()
	End Sub
	
	Partial Private Sub OnFoliarPatchOutChanging(ByVal value As Boolean)
	End Sub
	
	Partial Private Sub OnFoliarPatchOutChanged()
	End Sub
	
	Partial Private Sub OnFertAmendThisSeasonChanging(ByVal value As String)
	End Sub
	
	Partial Private Sub OnFertAmendThisSeasonChanged()
	End Sub
	
	Partial Private Sub OnFertHerbInLastMonthChanging(ByVal value As String)
	End Sub
	
	Partial Private Sub OnFertHerbInLastMonthChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecommendationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralRecommendationID() As Integer
		Get
			Return Me._CentralRecommendationID
		End Get
		Set
			If ((Me._CentralRecommendationID = value)  _
						= false) Then
				Me.OnCentralRecommendationIDChanging(value)
				Me.SendPropertyChanging
				Me._CentralRecommendationID = value
				Me.SendPropertyChanged("CentralRecommendationID")
				Me.OnCentralRecommendationIDChanged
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
				Me.OnUserIDChanging(value)
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
				Me.OnUserIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RecommendationID() As Integer
		Get
			Return Me._RecommendationID
		End Get
		Set
			If ((Me._RecommendationID = value)  _
						= false) Then
				Me.OnRecommendationIDChanging(value)
				Me.SendPropertyChanging
				Me._RecommendationID = value
				Me.SendPropertyChanged("RecommendationID")
				Me.OnRecommendationIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VRTCompound", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property VRTCompound() As Boolean
		Get
			Return Me._VRTCompound
		End Get
		Set
			If ((Me._VRTCompound = value)  _
						= false) Then
				Me.OnVRTCompoundChanging(value)
				Me.SendPropertyChanging
				Me._VRTCompound = value
				Me.SendPropertyChanged("VRTCompound")
				Me.OnVRTCompoundChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PatchOutTDFertilizers", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PatchOutTDFertilizers() As Boolean
		Get
			Return Me._PatchOutTDFertilizers
		End Get
		Set
			If ((Me._PatchOutTDFertilizers = value)  _
						= false) Then
				Me.OnPatchOutTDFertilizersChanging(value)
				Me.SendPropertyChanging
				Me._PatchOutTDFertilizers = value
				Me.SendPropertyChanged("PatchOutTDFertilizers")
				Me.OnPatchOutTDFertilizersChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PatchOutTDAmendments", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PatchOutTDAmendments() As Boolean
		Get
			Return Me._PatchOutTDAmendments
		End Get
		Set
			If ((Me._PatchOutTDAmendments = value)  _
						= false) Then
				Me.OnPatchOutTDAmendmentsChanging(value)
				Me.SendPropertyChanging
				Me._PatchOutTDAmendments = value
				Me.SendPropertyChanged("PatchOutTDAmendments")
				Me.OnPatchOutTDAmendmentsChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VRTTDFertilizers", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property VRTTDFertilizers() As Boolean
		Get
			Return Me._VRTTDFertilizers
		End Get
		Set
			If ((Me._VRTTDFertilizers = value)  _
						= false) Then
				Me.OnVRTTDFertilizersChanging(value)
				Me.SendPropertyChanging
				Me._VRTTDFertilizers = value
				Me.SendPropertyChanged("VRTTDFertilizers")
				Me.OnVRTTDFertilizersChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VRTTDAmendments", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property VRTTDAmendments() As Boolean
		Get
			Return Me._VRTTDAmendments
		End Get
		Set
			If ((Me._VRTTDAmendments = value)  _
						= false) Then
				Me.OnVRTTDAmendmentsChanging(value)
				Me.SendPropertyChanging
				Me._VRTTDAmendments = value
				Me.SendPropertyChanged("VRTTDAmendments")
				Me.OnVRTTDAmendmentsChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PastFertilizerUse", DbType:="VarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PastFertilizerUse() As String
		Get
			Return Me._PastFertilizerUse
		End Get
		Set
			If (String.Equals(Me._PastFertilizerUse, value) = false) Then
				Me.OnPastFertilizerUseChanging(value)
				Me.SendPropertyChanging
				Me._PastFertilizerUse = value
				Me.SendPropertyChanged("PastFertilizerUse")
				Me.OnPastFertilizerUseChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OriginalVegetation", DbType:="VarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property OriginalVegetation() As String
		Get
			Return Me._OriginalVegetation
		End Get
		Set
			If (String.Equals(Me._OriginalVegetation, value) = false) Then
				Me.OnOriginalVegetationChanging(value)
				Me.SendPropertyChanging
				Me._OriginalVegetation = value
				Me.SendPropertyChanged("OriginalVegetation")
				Me.OnOriginalVegetationChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IrrigationUsed", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property IrrigationUsed() As Boolean
		Get
			Return Me._IrrigationUsed
		End Get
		Set
			If ((Me._IrrigationUsed = value)  _
						= false) Then
				Me.OnIrrigationUsedChanging(value)
				Me.SendPropertyChanging
				Me._IrrigationUsed = value
				Me.SendPropertyChanged("IrrigationUsed")
				Me.OnIrrigationUsedChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FoliarSpray3Month", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FoliarSpray3Month() As Boolean
		Get
			Return Me._FoliarSpray3Month
		End Get
		Set
			If ((Me._FoliarSpray3Month = value)  _
						= false) Then
				Me.OnFoliarSpray3MonthChanging(value)
				Me.SendPropertyChanging
				Me._FoliarSpray3Month = value
				Me.SendPropertyChanged("FoliarSpray3Month")
				Me.OnFoliarSpray3MonthChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FertilizerAmendment3Month", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FertilizerAmendment3Month() As Boolean
		Get
			Return Me._FertilizerAmendment3Month
		End Get
		Set
			If ((Me._FertilizerAmendment3Month = value)  _
						= false) Then
				Me.OnFertilizerAmendment3MonthChanging(value)
				Me.SendPropertyChanging
				Me._FertilizerAmendment3Month = value
				Me.SendPropertyChanged("FertilizerAmendment3Month")
				Me.OnFertilizerAmendment3MonthChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthProblemsObserved", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property GrowthProblemsObserved() As Boolean
		Get
			Return Me._GrowthProblemsObserved
		End Get
		Set
			If ((Me._GrowthProblemsObserved = value)  _
						= false) Then
				Me.OnGrowthProblemsObservedChanging(value)
				Me.SendPropertyChanging
				Me._GrowthProblemsObserved = value
				Me.SendPropertyChanged("GrowthProblemsObserved")
				Me.OnGrowthProblemsObservedChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateCreated() As Date
		Get
			Return Me._DateCreated
		End Get
		Set
			If ((Me._DateCreated = value)  _
						= false) Then
				Me.OnDateCreatedChanging(value)
				Me.SendPropertyChanging
				Me._DateCreated = value
				Me.SendPropertyChanged("DateCreated")
				Me.OnDateCreatedChanged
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
				Me.OnDateModifiedChanging(value)
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
				Me.OnDateModifiedChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			If (System.Object.Equals(Me._UpdateVer, value) = false) Then
				Me.OnUpdateVerChanging(value)
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
				Me.OnUpdateVerChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddFert", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AddFert() As Boolean
		Get
			Return Me._AddFert
		End Get
		Set
			If ((Me._AddFert = value)  _
						= false) Then
				Me.OnAddFertChanging(value)
				Me.SendPropertyChanging
				Me._AddFert = value
				Me.SendPropertyChanged("AddFert")
				Me.OnAddFertChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddFertVRT", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AddFertVRT() As Boolean
		Get
			Return Me._AddFertVRT
		End Get
		Set
			If ((Me._AddFertVRT = value)  _
						= false) Then
				Me.OnAddFertVRTChanging(value)
				Me.SendPropertyChanging
				Me._AddFertVRT = value
				Me.SendPropertyChanged("AddFertVRT")
				Me.OnAddFertVRTChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Foliar", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Foliar() As Boolean
		Get
			Return Me._Foliar
		End Get
		Set
			If ((Me._Foliar = value)  _
						= false) Then
				Me.OnFoliarChanging(value)
				Me.SendPropertyChanging
				Me._Foliar = value
				Me.SendPropertyChanged("Foliar")
				Me.OnFoliarChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FoliarPatchOut", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FoliarPatchOut() As Boolean
		Get
			Return Me._FoliarPatchOut
		End Get
		Set
			If ((Me._FoliarPatchOut = value)  _
						= false) Then
				Me.OnFoliarPatchOutChanging(value)
				Me.SendPropertyChanging
				Me._FoliarPatchOut = value
				Me.SendPropertyChanged("FoliarPatchOut")
				Me.OnFoliarPatchOutChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FertAmendThisSeason", DbType:="VarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FertAmendThisSeason() As String
		Get
			Return Me._FertAmendThisSeason
		End Get
		Set
			If (String.Equals(Me._FertAmendThisSeason, value) = false) Then
				Me.OnFertAmendThisSeasonChanging(value)
				Me.SendPropertyChanging
				Me._FertAmendThisSeason = value
				Me.SendPropertyChanged("FertAmendThisSeason")
				Me.OnFertAmendThisSeasonChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FertHerbInLastMonth", DbType:="VarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FertHerbInLastMonth() As String
		Get
			Return Me._FertHerbInLastMonth
		End Get
		Set
			If (String.Equals(Me._FertHerbInLastMonth, value) = false) Then
				Me.OnFertHerbInLastMonthChanging(value)
				Me.SendPropertyChanging
				Me._FertHerbInLastMonth = value
				Me.SendPropertyChanged("FertHerbInLastMonth")
				Me.OnFertHerbInLastMonthChanged
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
End Class
