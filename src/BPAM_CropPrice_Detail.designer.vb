<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BPAM_CropPrice_Detail")> _
Public Class BPAM_CropPrice_Detail
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _CropTypeDetailID As Integer

    Private _CropTypeID As Integer

    Private _ClientFileNameGUID As String

    Private _cID As Integer

    Private _BPAM_CropPrice_Master As System.Data.Linq.EntityRef(Of BPAM_CropPrice_Master)

    Public Sub New()
        MyBase.New()

        Me._BPAM_CropPrice_Master = CType(Nothing, System.Data.Linq.EntityRef(Of BPAM_CropPrice_Master))
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropTypeDetailID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property CropTypeDetailID() As Integer
        Get
            Return Me._CropTypeDetailID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CropTypeDetailID = value) <> True) Then
                Me.SendPropertyChanging()
                Me._CropTypeDetailID = value
                Me.SendPropertyChanged("CropTypeDetailID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CropTypeID", DbType:="Int NOT NULL")> _
    Public Property CropTypeID() As Integer
        Get
            Return Me._CropTypeID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CropTypeID = value) <> True) Then
                If Me._BPAM_CropPrice_Master.HasLoadedOrAssignedValue Then
                    Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging()
                Me._CropTypeID = value
                Me.SendPropertyChanged("CropTypeID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="VarChar(100) NOT NULL", CanBeNull:=False)> _
    Public Property ClientFileNameGUID() As String
        Get
            Return Me._ClientFileNameGUID
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ClientFileNameGUID, value) = False) Then
                Me.SendPropertyChanging()
                Me._ClientFileNameGUID = value
                Me.SendPropertyChanged("ClientFileNameGUID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_cID", DbType:="Int NOT NULL")> _
    Public Property cID() As Integer
        Get
            Return Me._cID
        End Get
        Set(ByVal value As Integer)
            If ((Me._cID = value) <> True) Then
                Me.SendPropertyChanging()
                Me._cID = value
                Me.SendPropertyChanged("cID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="BPAM_CropPrice_Master_BPAM_CropPrice_Detail", Storage:="_BPAM_CropPrice_Master", ThisKey:="CropTypeID", OtherKey:="CropTypeID", IsForeignKey:=True)> _
    Public Property BPAM_CropPrice_Master() As BPAM_CropPrice_Master
        Get
            Return Me._BPAM_CropPrice_Master.Entity
        End Get
        Set(ByVal value As BPAM_CropPrice_Master)
            Dim previousValue As BPAM_CropPrice_Master = Me._BPAM_CropPrice_Master.Entity
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._BPAM_CropPrice_Master.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                            = False) Then
                    Me._BPAM_CropPrice_Master.Entity = Nothing
                    previousValue.BPAM_CropPrice_Details.Remove(Me)
                End If
                Me._BPAM_CropPrice_Master.Entity = value
                If ((value Is Nothing) _
                            = False) Then
                    value.BPAM_CropPrice_Details.Add(Me)
                    Me._CropTypeID = value.CropTypeID
                Else
                    Me._CropTypeID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("BPAM_CropPrice_Master")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
