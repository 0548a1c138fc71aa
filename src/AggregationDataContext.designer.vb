#Region "Created By GUI 28/04/2011 03:38:02 PM"

Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


#Region "Results Export"

Public Class SP_ExportToExcel_ResultsResult
    
    Private _AnalyteTypeID As System.Nullable(Of Integer)
    
    Private _AnalyteOrder As System.Nullable(Of Integer)
    
    Private _AnalyteID As System.Nullable(Of Integer)
    
    Private _Analyte As String
    
    Private _AnalyteResult As System.Nullable(Of Double)
    
    Private _ActualApplyAmount As System.Nullable(Of Double)
    
    Private _AdjustedApplyAmount As System.Nullable(Of Double)
    
    Private _PaddockID As System.Nullable(Of Integer)
    
    Private _CentralLabTestID As Integer
    
    Private _LabTestID As System.Nullable(Of Integer)
    
    Private _UserID As Integer
    
    Private _LabTestGroupID As Integer
    
    Private _PaddockSectionID As System.Nullable(Of Integer)
    
    Private _Sequence As Integer
    
    Private _TestTypeID As Integer
    
    Private _ReportRef As String
    
    Private _SampleBagRef As String
    
    Private _SampleDate As Date
    
    Private _PlantingDate As System.Nullable(Of Date)
    
    Private _CropID As Integer
    
    Private _CropOther As String
    
    Private _CropVariety As String
    
    Private _GrowthStageID As Integer
    
    Private _GrowthStageOther As String
    
    Private _UniqueRefLocal As System.Guid
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As Binary
    
    Private _ResultSourceID As Integer
    
    Private _Barcode As String
    
    Private _AnalysisDate As System.Nullable(Of Date)
    
    Private _ReceivedDate As System.Nullable(Of Date)
    
    Private _Lab_LatitudeGPS As String
    
    Private _Lab_LongitudeGPS As String
    
    Private _Lab_Altitude As String
    
    Private _Lab_GridReference As String
    
    Private _LatitudeGPS As System.Nullable(Of Double)
    
    Private _LongitudeGPS As System.Nullable(Of Double)
    
    Private _IsActive As Boolean
    
    Private _SearchKey As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteTypeID", DbType:="Int")>  _
    Public Property AnalyteTypeID() As System.Nullable(Of Integer)
        Get
            Return Me._AnalyteTypeID
        End Get
        Set
            If (Me._AnalyteTypeID.Equals(value) = false) Then
                Me._AnalyteTypeID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteOrder", DbType:="Int")>  _
    Public Property AnalyteOrder() As System.Nullable(Of Integer)
        Get
            Return Me._AnalyteOrder
        End Get
        Set
            If (Me._AnalyteOrder.Equals(value) = false) Then
                Me._AnalyteOrder = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteID", DbType:="Int")>  _
    Public Property AnalyteID() As System.Nullable(Of Integer)
        Get
            Return Me._AnalyteID
        End Get
        Set
            If (Me._AnalyteID.Equals(value) = false) Then
                Me._AnalyteID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Analyte", DbType:="VarChar(255)")>  _
    Public Property Analyte() As String
        Get
            Return Me._Analyte
        End Get
        Set
            If (String.Equals(Me._Analyte, value) = false) Then
                Me._Analyte = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteResult", DbType:="Float")>  _
    Public Property AnalyteResult() As System.Nullable(Of Double)
        Get
            Return Me._AnalyteResult
        End Get
        Set
            If (Me._AnalyteResult.Equals(value) = false) Then
                Me._AnalyteResult = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualApplyAmount", DbType:="Float")>  _
    Public Property ActualApplyAmount() As System.Nullable(Of Double)
        Get
            Return Me._ActualApplyAmount
        End Get
        Set
            If (Me._ActualApplyAmount.Equals(value) = false) Then
                Me._ActualApplyAmount = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedApplyAmount", DbType:="Float")>  _
    Public Property AdjustedApplyAmount() As System.Nullable(Of Double)
        Get
            Return Me._AdjustedApplyAmount
        End Get
        Set
            If (Me._AdjustedApplyAmount.Equals(value) = false) Then
                Me._AdjustedApplyAmount = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestID", DbType:="Int NOT NULL")>  _
    Public Property CentralLabTestID() As Integer
        Get
            Return Me._CentralLabTestID
        End Get
        Set
            If ((Me._CentralLabTestID = value)  _
                        = false) Then
                Me._CentralLabTestID = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestGroupID", DbType:="Int NOT NULL")>  _
    Public Property LabTestGroupID() As Integer
        Get
            Return Me._LabTestGroupID
        End Get
        Set
            If ((Me._LabTestGroupID = value)  _
                        = false) Then
                Me._LabTestGroupID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockSectionID", DbType:="Int")>  _
    Public Property PaddockSectionID() As System.Nullable(Of Integer)
        Get
            Return Me._PaddockSectionID
        End Get
        Set
            If (Me._PaddockSectionID.Equals(value) = false) Then
                Me._PaddockSectionID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sequence", DbType:="Int NOT NULL")>  _
    Public Property Sequence() As Integer
        Get
            Return Me._Sequence
        End Get
        Set
            If ((Me._Sequence = value)  _
                        = false) Then
                Me._Sequence = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TestTypeID", DbType:="Int NOT NULL")>  _
    Public Property TestTypeID() As Integer
        Get
            Return Me._TestTypeID
        End Get
        Set
            If ((Me._TestTypeID = value)  _
                        = false) Then
                Me._TestTypeID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportRef", DbType:="VarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property ReportRef() As String
        Get
            Return Me._ReportRef
        End Get
        Set
            If (String.Equals(Me._ReportRef, value) = false) Then
                Me._ReportRef = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleBagRef", DbType:="VarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property SampleBagRef() As String
        Get
            Return Me._SampleBagRef
        End Get
        Set
            If (String.Equals(Me._SampleBagRef, value) = false) Then
                Me._SampleBagRef = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDate", DbType:="DateTime NOT NULL")>  _
    Public Property SampleDate() As Date
        Get
            Return Me._SampleDate
        End Get
        Set
            If ((Me._SampleDate = value)  _
                        = false) Then
                Me._SampleDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PlantingDate", DbType:="DateTime")>  _
    Public Property PlantingDate() As System.Nullable(Of Date)
        Get
            Return Me._PlantingDate
        End Get
        Set
            If (Me._PlantingDate.Equals(value) = false) Then
                Me._PlantingDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropID", DbType:="Int NOT NULL")>  _
    Public Property CropID() As Integer
        Get
            Return Me._CropID
        End Get
        Set
            If ((Me._CropID = value)  _
                        = false) Then
                Me._CropID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropOther", DbType:="VarChar(50)")>  _
    Public Property CropOther() As String
        Get
            Return Me._CropOther
        End Get
        Set
            If (String.Equals(Me._CropOther, value) = false) Then
                Me._CropOther = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropVariety", DbType:="VarChar(50)")>  _
    Public Property CropVariety() As String
        Get
            Return Me._CropVariety
        End Get
        Set
            If (String.Equals(Me._CropVariety, value) = false) Then
                Me._CropVariety = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthStageID", DbType:="Int NOT NULL")>  _
    Public Property GrowthStageID() As Integer
        Get
            Return Me._GrowthStageID
        End Get
        Set
            If ((Me._GrowthStageID = value)  _
                        = false) Then
                Me._GrowthStageID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthStageOther", DbType:="VarChar(50)")>  _
    Public Property GrowthStageOther() As String
        Get
            Return Me._GrowthStageOther
        End Get
        Set
            If (String.Equals(Me._GrowthStageOther, value) = false) Then
                Me._GrowthStageOther = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL")>  _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            If ((Me._DateCreated = value)  _
                        = false) Then
                Me._DateCreated = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL")>  _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set
            If ((Me._DateModified = value)  _
                        = false) Then
                Me._DateModified = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", DbType:="rowversion NOT NULL", CanBeNull:=false)>  _
    Public Property UpdateVer() As Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me._UpdateVer = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultSourceID", DbType:="Int NOT NULL")>  _
    Public Property ResultSourceID() As Integer
        Get
            Return Me._ResultSourceID
        End Get
        Set
            If ((Me._ResultSourceID = value)  _
                        = false) Then
                Me._ResultSourceID = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalysisDate", DbType:="DateTime")>  _
    Public Property AnalysisDate() As System.Nullable(Of Date)
        Get
            Return Me._AnalysisDate
        End Get
        Set
            If (Me._AnalysisDate.Equals(value) = false) Then
                Me._AnalysisDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReceivedDate", DbType:="DateTime")>  _
    Public Property ReceivedDate() As System.Nullable(Of Date)
        Get
            Return Me._ReceivedDate
        End Get
        Set
            If (Me._ReceivedDate.Equals(value) = false) Then
                Me._ReceivedDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_LatitudeGPS", DbType:="VarChar(20)")>  _
    Public Property Lab_LatitudeGPS() As String
        Get
            Return Me._Lab_LatitudeGPS
        End Get
        Set
            If (String.Equals(Me._Lab_LatitudeGPS, value) = false) Then
                Me._Lab_LatitudeGPS = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_LongitudeGPS", DbType:="VarChar(20)")>  _
    Public Property Lab_LongitudeGPS() As String
        Get
            Return Me._Lab_LongitudeGPS
        End Get
        Set
            If (String.Equals(Me._Lab_LongitudeGPS, value) = false) Then
                Me._Lab_LongitudeGPS = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_Altitude", DbType:="VarChar(20)")>  _
    Public Property Lab_Altitude() As String
        Get
            Return Me._Lab_Altitude
        End Get
        Set
            If (String.Equals(Me._Lab_Altitude, value) = false) Then
                Me._Lab_Altitude = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_GridReference", DbType:="VarChar(20)")>  _
    Public Property Lab_GridReference() As String
        Get
            Return Me._Lab_GridReference
        End Get
        Set
            If (String.Equals(Me._Lab_GridReference, value) = false) Then
                Me._Lab_GridReference = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LatitudeGPS", DbType:="Float")>  _
    Public Property LatitudeGPS() As System.Nullable(Of Double)
        Get
            Return Me._LatitudeGPS
        End Get
        Set
            If (Me._LatitudeGPS.Equals(value) = false) Then
                Me._LatitudeGPS = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LongitudeGPS", DbType:="Float")>  _
    Public Property LongitudeGPS() As System.Nullable(Of Double)
        Get
            Return Me._LongitudeGPS
        End Get
        Set
            If (Me._LongitudeGPS.Equals(value) = false) Then
                Me._LongitudeGPS = value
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
                Me._IsActive = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SearchKey", DbType:="VarChar(61) NOT NULL", CanBeNull:=false)>  _
    Public Property SearchKey() As String
        Get
            Return Me._SearchKey
        End Get
        Set
            If (String.Equals(Me._SearchKey, value) = false) Then
                Me._SearchKey = value
            End If
        End Set
    End Property
End Class

Public Class SP_ExportToExcel_Results2Result
    
    Private _AnalyteTypeID As System.Nullable(Of Integer)
    
    Private _AnalyteOrder As System.Nullable(Of Integer)
    
    Private _AnalyteID As System.Nullable(Of Integer)
    
    Private _Analyte As String
    
    Private _AnalyteResult As System.Nullable(Of Double)
    
    Private _ActualApplyAmount As System.Nullable(Of Integer)
    
    Private _AdjustedApplyAmount As System.Nullable(Of Integer)
    
    Private _PaddockID As System.Nullable(Of Integer)
    
    Private _CentralLabTestID As Integer
    
    Private _LabTestID As System.Nullable(Of Integer)
    
    Private _UserID As Integer
    
    Private _LabTestGroupID As Integer
    
    Private _PaddockSectionID As System.Nullable(Of Integer)
    
    Private _Sequence As Integer
    
    Private _TestTypeID As Integer
    
    Private _ReportRef As String
    
    Private _SampleBagRef As String
    
    Private _SampleDate As Date
    
    Private _PlantingDate As System.Nullable(Of Date)
    
    Private _CropID As Integer
    
    Private _CropOther As String
    
    Private _CropVariety As String
    
    Private _GrowthStageID As Integer
    
    Private _GrowthStageOther As String
    
    Private _UniqueRefLocal As System.Guid
    
    Private _DateCreated As Date
    
    Private _DateModified As Date
    
    Private _UpdateVer As Binary
    
    Private _ResultSourceID As Integer
    
    Private _Barcode As String
    
    Private _AnalysisDate As System.Nullable(Of Date)
    
    Private _ReceivedDate As System.Nullable(Of Date)
    
    Private _Lab_LatitudeGPS As String
    
    Private _Lab_LongitudeGPS As String
    
    Private _Lab_Altitude As String
    
    Private _Lab_GridReference As String
    
    Private _LatitudeGPS As System.Nullable(Of Double)
    
    Private _LongitudeGPS As System.Nullable(Of Double)
    
    Private _IsActive As Boolean
    
    Private _SearchKey As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteTypeID", DbType:="Int")>  _
    Public Property AnalyteTypeID() As System.Nullable(Of Integer)
        Get
            Return Me._AnalyteTypeID
        End Get
        Set
            If (Me._AnalyteTypeID.Equals(value) = false) Then
                Me._AnalyteTypeID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteOrder", DbType:="Int")>  _
    Public Property AnalyteOrder() As System.Nullable(Of Integer)
        Get
            Return Me._AnalyteOrder
        End Get
        Set
            If (Me._AnalyteOrder.Equals(value) = false) Then
                Me._AnalyteOrder = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteID", DbType:="Int")>  _
    Public Property AnalyteID() As System.Nullable(Of Integer)
        Get
            Return Me._AnalyteID
        End Get
        Set
            If (Me._AnalyteID.Equals(value) = false) Then
                Me._AnalyteID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Analyte", DbType:="VarChar(255)")>  _
    Public Property Analyte() As String
        Get
            Return Me._Analyte
        End Get
        Set
            If (String.Equals(Me._Analyte, value) = false) Then
                Me._Analyte = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteResult", DbType:="Float")>  _
    Public Property AnalyteResult() As System.Nullable(Of Double)
        Get
            Return Me._AnalyteResult
        End Get
        Set
            If (Me._AnalyteResult.Equals(value) = false) Then
                Me._AnalyteResult = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualApplyAmount", DbType:="Int")>  _
    Public Property ActualApplyAmount() As System.Nullable(Of Integer)
        Get
            Return Me._ActualApplyAmount
        End Get
        Set
            If (Me._ActualApplyAmount.Equals(value) = false) Then
                Me._ActualApplyAmount = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedApplyAmount", DbType:="Int")>  _
    Public Property AdjustedApplyAmount() As System.Nullable(Of Integer)
        Get
            Return Me._AdjustedApplyAmount
        End Get
        Set
            If (Me._AdjustedApplyAmount.Equals(value) = false) Then
                Me._AdjustedApplyAmount = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralLabTestID", DbType:="Int NOT NULL")>  _
    Public Property CentralLabTestID() As Integer
        Get
            Return Me._CentralLabTestID
        End Get
        Set
            If ((Me._CentralLabTestID = value)  _
                        = false) Then
                Me._CentralLabTestID = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestGroupID", DbType:="Int NOT NULL")>  _
    Public Property LabTestGroupID() As Integer
        Get
            Return Me._LabTestGroupID
        End Get
        Set
            If ((Me._LabTestGroupID = value)  _
                        = false) Then
                Me._LabTestGroupID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaddockSectionID", DbType:="Int")>  _
    Public Property PaddockSectionID() As System.Nullable(Of Integer)
        Get
            Return Me._PaddockSectionID
        End Get
        Set
            If (Me._PaddockSectionID.Equals(value) = false) Then
                Me._PaddockSectionID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sequence", DbType:="Int NOT NULL")>  _
    Public Property Sequence() As Integer
        Get
            Return Me._Sequence
        End Get
        Set
            If ((Me._Sequence = value)  _
                        = false) Then
                Me._Sequence = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TestTypeID", DbType:="Int NOT NULL")>  _
    Public Property TestTypeID() As Integer
        Get
            Return Me._TestTypeID
        End Get
        Set
            If ((Me._TestTypeID = value)  _
                        = false) Then
                Me._TestTypeID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReportRef", DbType:="VarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property ReportRef() As String
        Get
            Return Me._ReportRef
        End Get
        Set
            If (String.Equals(Me._ReportRef, value) = false) Then
                Me._ReportRef = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleBagRef", DbType:="VarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property SampleBagRef() As String
        Get
            Return Me._SampleBagRef
        End Get
        Set
            If (String.Equals(Me._SampleBagRef, value) = false) Then
                Me._SampleBagRef = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleDate", DbType:="DateTime NOT NULL")>  _
    Public Property SampleDate() As Date
        Get
            Return Me._SampleDate
        End Get
        Set
            If ((Me._SampleDate = value)  _
                        = false) Then
                Me._SampleDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PlantingDate", DbType:="DateTime")>  _
    Public Property PlantingDate() As System.Nullable(Of Date)
        Get
            Return Me._PlantingDate
        End Get
        Set
            If (Me._PlantingDate.Equals(value) = false) Then
                Me._PlantingDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropID", DbType:="Int NOT NULL")>  _
    Public Property CropID() As Integer
        Get
            Return Me._CropID
        End Get
        Set
            If ((Me._CropID = value)  _
                        = false) Then
                Me._CropID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropOther", DbType:="VarChar(50)")>  _
    Public Property CropOther() As String
        Get
            Return Me._CropOther
        End Get
        Set
            If (String.Equals(Me._CropOther, value) = false) Then
                Me._CropOther = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropVariety", DbType:="VarChar(50)")>  _
    Public Property CropVariety() As String
        Get
            Return Me._CropVariety
        End Get
        Set
            If (String.Equals(Me._CropVariety, value) = false) Then
                Me._CropVariety = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthStageID", DbType:="Int NOT NULL")>  _
    Public Property GrowthStageID() As Integer
        Get
            Return Me._GrowthStageID
        End Get
        Set
            If ((Me._GrowthStageID = value)  _
                        = false) Then
                Me._GrowthStageID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GrowthStageOther", DbType:="VarChar(50)")>  _
    Public Property GrowthStageOther() As String
        Get
            Return Me._GrowthStageOther
        End Get
        Set
            If (String.Equals(Me._GrowthStageOther, value) = false) Then
                Me._GrowthStageOther = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL")>  _
    Public Property DateCreated() As Date
        Get
            Return Me._DateCreated
        End Get
        Set
            If ((Me._DateCreated = value)  _
                        = false) Then
                Me._DateCreated = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL")>  _
    Public Property DateModified() As Date
        Get
            Return Me._DateModified
        End Get
        Set
            If ((Me._DateModified = value)  _
                        = false) Then
                Me._DateModified = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", DbType:="rowversion NOT NULL", CanBeNull:=false)>  _
    Public Property UpdateVer() As Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me._UpdateVer = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultSourceID", DbType:="Int NOT NULL")>  _
    Public Property ResultSourceID() As Integer
        Get
            Return Me._ResultSourceID
        End Get
        Set
            If ((Me._ResultSourceID = value)  _
                        = false) Then
                Me._ResultSourceID = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalysisDate", DbType:="DateTime")>  _
    Public Property AnalysisDate() As System.Nullable(Of Date)
        Get
            Return Me._AnalysisDate
        End Get
        Set
            If (Me._AnalysisDate.Equals(value) = false) Then
                Me._AnalysisDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReceivedDate", DbType:="DateTime")>  _
    Public Property ReceivedDate() As System.Nullable(Of Date)
        Get
            Return Me._ReceivedDate
        End Get
        Set
            If (Me._ReceivedDate.Equals(value) = false) Then
                Me._ReceivedDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_LatitudeGPS", DbType:="VarChar(20)")>  _
    Public Property Lab_LatitudeGPS() As String
        Get
            Return Me._Lab_LatitudeGPS
        End Get
        Set
            If (String.Equals(Me._Lab_LatitudeGPS, value) = false) Then
                Me._Lab_LatitudeGPS = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_LongitudeGPS", DbType:="VarChar(20)")>  _
    Public Property Lab_LongitudeGPS() As String
        Get
            Return Me._Lab_LongitudeGPS
        End Get
        Set
            If (String.Equals(Me._Lab_LongitudeGPS, value) = false) Then
                Me._Lab_LongitudeGPS = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_Altitude", DbType:="VarChar(20)")>  _
    Public Property Lab_Altitude() As String
        Get
            Return Me._Lab_Altitude
        End Get
        Set
            If (String.Equals(Me._Lab_Altitude, value) = false) Then
                Me._Lab_Altitude = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lab_GridReference", DbType:="VarChar(20)")>  _
    Public Property Lab_GridReference() As String
        Get
            Return Me._Lab_GridReference
        End Get
        Set
            If (String.Equals(Me._Lab_GridReference, value) = false) Then
                Me._Lab_GridReference = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LatitudeGPS", DbType:="Float")>  _
    Public Property LatitudeGPS() As System.Nullable(Of Double)
        Get
            Return Me._LatitudeGPS
        End Get
        Set
            If (Me._LatitudeGPS.Equals(value) = false) Then
                Me._LatitudeGPS = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LongitudeGPS", DbType:="Float")>  _
    Public Property LongitudeGPS() As System.Nullable(Of Double)
        Get
            Return Me._LongitudeGPS
        End Get
        Set
            If (Me._LongitudeGPS.Equals(value) = false) Then
                Me._LongitudeGPS = value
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
                Me._IsActive = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SearchKey", DbType:="VarChar(61) NOT NULL", CanBeNull:=false)>  _
    Public Property SearchKey() As String
        Get
            Return Me._SearchKey
        End Get
        Set
            If (String.Equals(Me._SearchKey, value) = false) Then
                Me._SearchKey = value
            End If
        End Set
    End Property
End Class

#End Region

#End Region
