' Maps database rows to classes through LINQ to SQL attributes. vw_cumfreq2 and vw_Analyte are
' flat row shapes for two views, and ReportParameter is a tracked table entity linked to a Reports
' parent. A DataContext fills each object by writing the private field named in each column's
' Storage setting, so property setters run only when application code assigns values. In the view
' classes the setters only skip assigning a value that is already there. In ReportParameter every
' real change raises PropertyChanging before the field is written and PropertyChanged after it,
' and the ReportID key is kept in step with the Reports reference.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq

#Region "View Models"

''' <summary>
''' Maps one row of the dbo.vw_cumfreq2 view. No column is marked IsPrimaryKey, so LINQ to SQL will
''' not insert, update or delete through this type, and instances work as read-only query results.
''' Every column uses UpdateCheck.Never, so none would take part in an optimistic concurrency WHERE
''' clause.
''' </summary>
<Table(Name:="dbo.vw_cumfreq2")> _
Public Class vw_cumfreq2
    
    ''' <summary>
    ''' Each backing field matches one column and is the target named by that column's Storage
    ''' setting, which is how query results reach the object without calling the setters.
    ''' </summary>
    Private _LabTestID As Integer
    
    Private _LabResultID As Integer
    
    Private _SampleBarCode As String
    
    Private _TradingACName As String
    
    Private _SubTradingNameAndTown As String
    
    Private _PurchaseOrderNoLab As String
    
    Private _PurchaseOrderNo As String
    
    ''' <summary>
    ''' Nullable because the mapped column is a plain Int that allows NULL, while LabTestID above is
    ''' Int NOT NULL.
    ''' </summary>
    Private _PurchaseOrderNoID As System.Nullable(Of Integer)
    
    Private _PurchaseOrderNoOriginal As String
    
    Private _AdviserName As String
    
    Private _AdviserEmail As String
    
    Private _AdviserEmail2 As String
    
    Private _AdviserEmail3 As String
    
    Private _AdviserEmail4 As String
    
    Private _AdviserEmail5 As String
    
    Private _LabReportNo As String
    
    ''' <summary>
    ''' A plain DateTime rather than Nullable, matching the DateTime NOT NULL column, so a row must
    ''' carry a value here to be read into this field.
    ''' </summary>
    Private _SamplingDate As System.DateTime
    
    Private _ReceivedDate As System.DateTime
    
    Private _AnalysisDate As System.DateTime
    
    Private _NMSTestCode As String
    
    Private _LabTestCode As String
    
    Private _FarmsNearestPostCode As String
    
    ''' <summary>
    ''' Holds the rowversion bytes as a LINQ Binary value rather than a raw byte array.
    ''' </summary>
    Private _UpdateVer As System.Data.Linq.Binary
    
    Private _TestTypeID As Integer
    
    Private _HasErrors As Boolean
    
    Private _AdviserID As Integer
    
    Private _CreatedDate As System.DateTime
    
    ''' <summary>
    ''' The dates from here to _SupportDownloadDate are nullable, so a row where that step has not
    ''' happened yet reads back as Nothing rather than a default date.
    ''' </summary>
    Private _UpdatedDate As System.Nullable(Of System.DateTime)
    
    Private _CustomerDownloadDate As System.Nullable(Of System.DateTime)
    
    Private _CustomerNotifyDate As System.Nullable(Of System.DateTime)
    
    Private _EmailCreatedDate As System.Nullable(Of System.DateTime)
    
    Private _EmailSentDate As System.Nullable(Of System.DateTime)
    
    Private _SupportDownloadDate As System.Nullable(Of System.DateTime)
    
    Private _SupportDownloadBy As System.Nullable(Of Integer)
    
    Private _BusinessLogicStatusID As Integer
    
    Private _BusinessLogicStatusInfo As String
    
    Private _BusinessLogicProcessedDate As System.DateTime
    
    Private _EmailID As System.Nullable(Of Integer)
    
    Private _AnalyteID As Integer
    
    Private _Analyte As String
    
    Private _Test As String
    
    Private _Method As String
    
    Private _Result As String
    
    Private _UserID As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' A public parameterless constructor lets LINQ to SQL create the object before it fills in the
    ''' fields.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Int NOT NULL maps to a non-nullable Integer, so the field is 0 until a row or the caller
    ''' sets it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LabTestID() As Integer
        Get
            Return Me._LabTestID
        End Get
        Set
            ' Reads as "not equal". The value is written only when it differs, and since this
            ' class raises no events, an equal value just skips a redundant write.
            If ((Me._LabTestID = value)  _
                        = false) Then
                Me._LabTestID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabResultID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LabResultID() As Integer
        Get
            Return Me._LabResultID
        End Get
        Set
            If ((Me._LabResultID = value)  _
                        = false) Then
                Me._LabResultID = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' CanBeNull false together with NOT NULL tells LINQ to SQL the column never yields NULL. The
    ''' String field can still hold Nothing if code assigns it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SampleBarCode", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SampleBarCode() As String
        Get
            Return Me._SampleBarCode
        End Get
        Set
            ' The shared String.Equals accepts Nothing on either side and compares ordinally with
            ' case. Nothing against Nothing counts as equal, and "ab" against "AB" counts as
            ' different, so the second value is stored.
            If (String.Equals(Me._SampleBarCode, value) = false) Then
                Me._SampleBarCode = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradingACName", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TradingACName() As String
        Get
            Return Me._TradingACName
        End Get
        Set
            If (String.Equals(Me._TradingACName, value) = false) Then
                Me._TradingACName = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SubTradingNameAndTown", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SubTradingNameAndTown() As String
        Get
            Return Me._SubTradingNameAndTown
        End Get
        Set
            If (String.Equals(Me._SubTradingNameAndTown, value) = false) Then
                Me._SubTradingNameAndTown = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseOrderNoLab", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PurchaseOrderNoLab() As String
        Get
            Return Me._PurchaseOrderNoLab
        End Get
        Set
            If (String.Equals(Me._PurchaseOrderNoLab, value) = false) Then
                Me._PurchaseOrderNoLab = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No CanBeNull setting here, so it keeps its default of True, in line with the nullable
    ''' VarChar(50) column. This matters if the column is compared against Nothing in a query.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseOrderNo", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseOrderNoID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PurchaseOrderNoID() As System.Nullable(Of Integer)
        Get
            Return Me._PurchaseOrderNoID
        End Get
        Set
            ' Nullable(Of Integer) is a value type, so Equals can be called even when it holds no
            ' value. Nothing against Nothing is equal, while Nothing against 5 or 5 against 6 is
            ' not, and either of those replaces the field.
            If (Me._PurchaseOrderNoID.Equals(value) = false) Then
                Me._PurchaseOrderNoID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseOrderNoOriginal", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PurchaseOrderNoOriginal() As String
        Get
            Return Me._PurchaseOrderNoOriginal
        End Get
        Set
            If (String.Equals(Me._PurchaseOrderNoOriginal, value) = false) Then
                Me._PurchaseOrderNoOriginal = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserName", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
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
    
    ''' <summary>
    ''' The first adviser address is NOT NULL. Addresses two to five below are nullable and may come
    ''' back as Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserEmail", DbType:="VarChar(100) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserEmail() As String
        Get
            Return Me._AdviserEmail
        End Get
        Set
            If (String.Equals(Me._AdviserEmail, value) = false) Then
                Me._AdviserEmail = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserEmail2", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserEmail2() As String
        Get
            Return Me._AdviserEmail2
        End Get
        Set
            If (String.Equals(Me._AdviserEmail2, value) = false) Then
                Me._AdviserEmail2 = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserEmail3", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserEmail3() As String
        Get
            Return Me._AdviserEmail3
        End Get
        Set
            If (String.Equals(Me._AdviserEmail3, value) = false) Then
                Me._AdviserEmail3 = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserEmail4", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserEmail4() As String
        Get
            Return Me._AdviserEmail4
        End Get
        Set
            If (String.Equals(Me._AdviserEmail4, value) = false) Then
                Me._AdviserEmail4 = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserEmail5", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdviserEmail5() As String
        Get
            Return Me._AdviserEmail5
        End Get
        Set
            If (String.Equals(Me._AdviserEmail5, value) = false) Then
                Me._AdviserEmail5 = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabReportNo", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LabReportNo() As String
        Get
            Return Me._LabReportNo
        End Get
        Set
            If (String.Equals(Me._LabReportNo, value) = false) Then
                Me._LabReportNo = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SamplingDate", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SamplingDate() As System.DateTime
        Get
            Return Me._SamplingDate
        End Get
        Set
            ' DateTime equality compares ticks only and ignores Kind, so a Local and a Utc value
            ' with the same ticks are treated as equal, and the stored Kind is kept.
            If ((Me._SamplingDate = value)  _
                        = false) Then
                Me._SamplingDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReceivedDate", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ReceivedDate() As System.DateTime
        Get
            Return Me._ReceivedDate
        End Get
        Set
            If ((Me._ReceivedDate = value)  _
                        = false) Then
                Me._ReceivedDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalysisDate", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AnalysisDate() As System.DateTime
        Get
            Return Me._AnalysisDate
        End Get
        Set
            If ((Me._AnalysisDate = value)  _
                        = false) Then
                Me._AnalysisDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NMSTestCode", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property NMSTestCode() As String
        Get
            Return Me._NMSTestCode
        End Get
        Set
            If (String.Equals(Me._NMSTestCode, value) = false) Then
                Me._NMSTestCode = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LabTestCode", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LabTestCode() As String
        Get
            Return Me._LabTestCode
        End Get
        Set
            If (String.Equals(Me._LabTestCode, value) = false) Then
                Me._LabTestCode = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column is VarChar(10) NOT NULL. The String property itself enforces no length, so only
    ''' the database declaration limits it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FarmsNearestPostCode", DbType:="VarChar(10) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FarmsNearestPostCode() As String
        Get
            Return Me._FarmsNearestPostCode
        End Get
        Set
            If (String.Equals(Me._FarmsNearestPostCode, value) = false) Then
                Me._FarmsNearestPostCode = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' IsVersion marks this rowversion as the row's version stamp. IsDbGenerated and
    ''' AutoSync.Always mean LINQ to SQL would read it back from the database rather than send it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            ' The shared Object.Equals handles Nothing on either side before using the value's own
            ' Equals, so a Binary that goes from Nothing to a value, or the reverse, is always
            ' stored.
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me._UpdateVer = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TestTypeID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HasErrors", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property HasErrors() As Boolean
        Get
            Return Me._HasErrors
        End Get
        Set
            ' Boolean fields go through the same not-equal test, so assigning the current value
            ' leaves the field untouched.
            If ((Me._HasErrors = value)  _
                        = false) Then
                Me._HasErrors = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreatedDate", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CreatedDate() As System.DateTime
        Get
            Return Me._CreatedDate
        End Get
        Set
            If ((Me._CreatedDate = value)  _
                        = false) Then
                Me._CreatedDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdatedDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UpdatedDate() As System.Nullable(Of System.DateTime)
        Get
            Return Me._UpdatedDate
        End Get
        Set
            ' Nothing and a value count as different here, so clearing a date that has a value
            ' stores Nothing.
            If (Me._UpdatedDate.Equals(value) = false) Then
                Me._UpdatedDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerDownloadDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CustomerDownloadDate() As System.Nullable(Of System.DateTime)
        Get
            Return Me._CustomerDownloadDate
        End Get
        Set
            If (Me._CustomerDownloadDate.Equals(value) = false) Then
                Me._CustomerDownloadDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerNotifyDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CustomerNotifyDate() As System.Nullable(Of System.DateTime)
        Get
            Return Me._CustomerNotifyDate
        End Get
        Set
            If (Me._CustomerNotifyDate.Equals(value) = false) Then
                Me._CustomerNotifyDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailCreatedDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmailCreatedDate() As System.Nullable(Of System.DateTime)
        Get
            Return Me._EmailCreatedDate
        End Get
        Set
            If (Me._EmailCreatedDate.Equals(value) = false) Then
                Me._EmailCreatedDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailSentDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmailSentDate() As System.Nullable(Of System.DateTime)
        Get
            Return Me._EmailSentDate
        End Get
        Set
            If (Me._EmailSentDate.Equals(value) = false) Then
                Me._EmailSentDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SupportDownloadDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SupportDownloadDate() As System.Nullable(Of System.DateTime)
        Get
            Return Me._SupportDownloadDate
        End Get
        Set
            If (Me._SupportDownloadDate.Equals(value) = false) Then
                Me._SupportDownloadDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SupportDownloadBy", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SupportDownloadBy() As System.Nullable(Of Integer)
        Get
            Return Me._SupportDownloadBy
        End Get
        Set
            ' The same nullable comparison applies to an ID. Setting 7 over Nothing stores 7,
            ' while setting Nothing over Nothing changes nothing.
            If (Me._SupportDownloadBy.Equals(value) = false) Then
                Me._SupportDownloadBy = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessLogicStatusID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BusinessLogicStatusID() As Integer
        Get
            Return Me._BusinessLogicStatusID
        End Get
        Set
            If ((Me._BusinessLogicStatusID = value)  _
                        = false) Then
                Me._BusinessLogicStatusID = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' VarChar(100) without NOT NULL, so this status text may come back as Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessLogicStatusInfo", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BusinessLogicStatusInfo() As String
        Get
            Return Me._BusinessLogicStatusInfo
        End Get
        Set
            If (String.Equals(Me._BusinessLogicStatusInfo, value) = false) Then
                Me._BusinessLogicStatusInfo = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike the nullable dates above, this processed date maps to a non-nullable DateTime, so it
    ''' always carries a value once read.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessLogicProcessedDate", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BusinessLogicProcessedDate() As System.DateTime
        Get
            Return Me._BusinessLogicProcessedDate
        End Get
        Set
            If ((Me._BusinessLogicProcessedDate = value)  _
                        = false) Then
                Me._BusinessLogicProcessedDate = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmailID() As System.Nullable(Of Integer)
        Get
            Return Me._EmailID
        End Get
        Set
            If (Me._EmailID.Equals(value) = false) Then
                Me._EmailID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AnalyteID() As Integer
        Get
            Return Me._AnalyteID
        End Get
        Set
            If ((Me._AnalyteID = value)  _
                        = false) Then
                Me._AnalyteID = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Analyte name here has the same VarChar(255) NOT NULL shape as the Analyte column in
    ''' vw_Analyte below.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Analyte", DbType:="VarChar(255) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Test() As String
        Get
            Return Me._Test
        End Get
        Set
            If (String.Equals(Me._Test, value) = false) Then
                Me._Test = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Method", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Method() As String
        Get
            Return Me._Method
        End Get
        Set
            If (String.Equals(Me._Method, value) = false) Then
                Me._Method = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Result is held as VarChar(50) text, not a number, so any numeric use has to parse it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Result", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Result() As String
        Get
            Return Me._Result
        End Get
        Set
            If (String.Equals(Me._Result, value) = false) Then
                Me._Result = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UserID() As System.Nullable(Of Integer)
        Get
            Return Me._UserID
        End Get
        Set
            ' The last mapped column. Its nullable Int keeps Nothing and a real ID apart in the
            ' same way as EmailID and SupportDownloadBy.
            If (Me._UserID.Equals(value) = false) Then
                Me._UserID = value
            End If
        End Set
    End Property
End Class

''' <summary>
''' Maps rows of dbo.vw_Analytes to an ID and name pair. Like the class above it has no primary key
''' column, so it serves as a read-only lookup result.
''' </summary>
<Table(Name:="dbo.vw_Analytes")> _
Public Class vw_Analyte
    
    Private _AnalyteID As Integer
    
    Private _Analyte As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' IsDbGenerated with AutoSync.Always means the ID would be taken from the database after an
    ''' insert or update instead of being sent to it.
    ''' </summary>
    <Column(Storage:="_AnalyteID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true)> _
    Public Property AnalyteID() As Integer
        Get
            Return Me._AnalyteID
        End Get
        Set
            ' The "<> true" form is the same not-equal test used elsewhere, written differently.
            If ((Me._AnalyteID = value) _
                        <> true) Then
                Me._AnalyteID = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Analyte", DbType:="VarChar(255) NOT NULL", CanBeNull:=false)> _
    Public Property Analyte() As String
        Get
            Return Me._Analyte
        End Get
        Set
            ' The same ordinal, Nothing-safe comparison as in vw_cumfreq2 guards this write.
            If (String.Equals(Me._Analyte, value) <> true) Then
                Me._Analyte = value
            End If
        End Set
    End Property
End Class
#End Region

#Region "SQL Entities"
''' <summary>
''' Maps dbo.ReportParameter as a tracked entity. Implementing INotifyPropertyChanging lets a
''' DataContext keep a copy of an entity only when it is about to change, instead of copying every
''' loaded entity up front.
''' </summary>
<Table(Name:="dbo.ReportParameter")> _
Public Class ReportParameter
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared so that one instance serves every PropertyChanging event from every ReportParameter.
    ''' Its empty property name means no particular property is named.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _ReportParameterID As Integer
    
    Private _ReportID As Integer
    
    Private _ParameterName As String
    
    Private _ParameterDataType As String
    
    Private _ParameterLength As Integer
    
    Private _Description As String
    
    ''' <summary>
    ''' EntityRef holds the parent Reports object and whether it has been loaded or assigned. The
    ''' ReportID and Reports setters both read that flag.
    ''' </summary>
    Private _Reports As Global.System.Data.Linq.EntityRef(Of Reports)
    
    Public Sub New()
        MyBase.New
        ' A new EntityRef starts with nothing loaded or assigned. Until Reports is read or set,
        ' ReportID can therefore be changed directly without an exception.
        Me._Reports = New Global.System.Data.Linq.EntityRef(Of Reports)
    End Sub
    
    ''' <summary>
    ''' The primary key is an IDENTITY column. With AutoSync.OnInsert the value the database creates
    ''' is copied back into _ReportParameterID after an insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Storage]:="_ReportParameterID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property ReportParameterID() As Integer
        Get
            Return Me._ReportParameterID
        End Get
        Set
            If ((Me._ReportParameterID = value)  _
                        = false) Then
                ' Changing must be raised before the field is written, so a listening change
                ' tracker can record the old value first. Raising it after the write would record
                ' the new value as the original.
                Me.SendPropertyChanging
                Me._ReportParameterID = value
                Me.SendPropertyChanged("ReportParameterID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Storage]:="_ReportID", DbType:="Int NOT NULL")>  _
    Public Property ReportID() As Integer
        Get
            Return Me._ReportID
        End Get
        Set
            If ((Me._ReportID = value)  _
                        = false) Then
                ' Once the parent Reports has been loaded or assigned, the foreign key can only
                ' change through the Reports property. That prevents ReportID from pointing to a
                ' different report than the object held in _Reports, and the exception signals the
                ' attempt.
                If Me._Reports.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._ReportID = value
                Me.SendPropertyChanged("ReportID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Storage]:="_ParameterName", DbType:="VarChar(100) NOT NULL", CanBeNull:=false)>  _
    Public Property ParameterName() As String
        Get
            Return Me._ParameterName
        End Get
        Set
            ' Each string setter raises both events only when the value really differs under the
            ' ordinal, Nothing-safe comparison.
            If (String.Equals(Me._ParameterName, value) = false) Then
                Me.SendPropertyChanging
                Me._ParameterName = value
                Me.SendPropertyChanged("ParameterName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Storage]:="_ParameterDataType", DbType:="VarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property ParameterDataType() As String
        Get
            Return Me._ParameterDataType
        End Get
        Set
            If (String.Equals(Me._ParameterDataType, value) = false) Then
                Me.SendPropertyChanging
                Me._ParameterDataType = value
                Me.SendPropertyChanged("ParameterDataType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Storage]:="_ParameterLength", DbType:="Int NOT NULL")>  _
    Public Property ParameterLength() As Integer
        Get
            Return Me._ParameterLength
        End Get
        Set
            If ((Me._ParameterLength = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ParameterLength = value
                Me.SendPropertyChanged("ParameterLength")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The only nullable column in this table, so Description can be stored as NULL, while
    ''' ParameterName and ParameterDataType cannot.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Storage]:="_Description", DbType:="Varchar(100) NULL")>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            If (String.Equals(Me._Description, value) = false) Then
                Me.SendPropertyChanging
                Me._Description = value
                Me.SendPropertyChanged("Description")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ThisKey and OtherKey join ReportParameter.ReportID to Reports.ReportID, and IsForeignKey
    ''' marks this side as the child that holds the key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Reports_ReportParameter", [Storage]:="_Reports", ThisKey:="ReportID", OtherKey:="ReportID", IsForeignKey:=true)>  _
    Public Property Reports() As Reports
        Get
            Return Me._Reports.Entity
        End Get
        Set
            Dim previousValue As Reports = Me._Reports.Entity
            ' The body also runs when the value is unchanged but nothing has been loaded or
            ' assigned yet. For example, assigning Nothing to a new parameter still marks the
            ' reference as assigned and sets _ReportID to 0.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Reports.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before this parameter is removed from the old
                    ' parent's ReportParameters. Any code that reacts to that removal then finds
                    ' this parameter already detached and does not reach back into the old parent.
                    Me._Reports.Entity = Nothing
                    previousValue.ReportParameters.Remove(Me)
                End If
                ' Setting Entity marks the reference as assigned, which is why _ReportID is
                ' written directly below. Going through the ReportID setter would throw at this
                ' point.
                Me._Reports.Entity = value
                If (Not (value) Is Nothing) Then
                    value.ReportParameters.Add(Me)
                    ' Copying the parent's key keeps the foreign key equal to the attached object.
                    ' For example, attaching a Reports whose ReportID is 12 leaves ReportID at 12
                    ' without a separate ReportID notification.
                    Me._ReportID = value.ReportID
                Else
                    ' Detaching resets the key to Integer's default of 0. It cannot be NULL
                    ' because the column is Int NOT NULL.
                    Me._ReportID = CType(Nothing,Integer)
                End If
                ' Only "Reports" is announced, even though _ReportID may also have changed in this
                ' setter.
                Me.SendPropertyChanged("Reports")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Raises the event only when a handler is attached, and always passes the shared empty-named
    ''' args. Overridable lets a subclass change how the notice is sent.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike PropertyChanging, each call allocates new args that carry the real property name, so
    ''' listeners can tell which property changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
#End Region
