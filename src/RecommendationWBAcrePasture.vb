''' <summary>
''' Entity mapped to dbo.RecommendationWBAcrePasture, keyed like its sibling RecommendationCSBP.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.RecommendationWBAcrePasture")>  _
Partial Public Class RecommendationWBAcrePasture
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Every change raises this single static args object, whose property name is empty, so it does
    ''' not identify the member that is changing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Backs the identity key. AutoSync.OnInsert refreshes this field with the value the server
    ''' assigns when the row is inserted.
    ''' </summary>
    Private _CentralRecommendationID As Integer

    Private _UserID As Integer

    Private _RecommendationID As Integer

    ''' <summary>
    ''' No association sets exist on this type, so construction does no more than the base
    ''' constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Because the column is marked as database-generated, any value a caller sets before the
    ''' insert is not sent to the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecommendationID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CentralRecommendationID() As Integer
        Get
            Return Me._CentralRecommendationID
        End Get
        Set
            ' Setting an equal value is a no-op: neither event fires, and SubmitChanges sees
            ' nothing to update.
            If ((Me._CentralRecommendationID = value)  _
                        = false) Then
                ' The changing notification has to come first, so that the tracker can copy the
                ' old value before the field is overwritten.
                Me.SendPropertyChanging
                Me._CentralRecommendationID = value
                Me.SendPropertyChanged("CentralRecommendationID")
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

    ''' <summary>
    ''' This column is not part of the key. UserID and RecommendationID are ordinary required
    ''' integers in this mapping.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationID", DbType:="Int NOT NULL")>  _
    Public Property RecommendationID() As Integer
        Get
            Return Me._RecommendationID
        End Get
        Set
            If ((Me._RecommendationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationID = value
                Me.SendPropertyChanged("RecommendationID")
            End If
        End Set
    End Property

    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' Handlers are invoked only when at least one is attached, since the backing delegate is
        ' Nothing otherwise.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            ' Each call builds fresh args that carry the name of the property which changed.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
