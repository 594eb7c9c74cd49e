' Plain record for one building location: its own id and name, its parent's id and name, a type
' string, a description and a record status, with no logic. The parent's name is stored apart from
' the parent's id, so changing ParentBuildingLocationId does not update
' ParentBuildingLocationName. Keeping the two matched is up to the caller.
Namespace Data.Master
Public Class BuildingLocation


#Region "BuildingLocation Class Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "BuildingLocation Class Properties"
    Private mBuildingLocationId As Integer
    Public Property BuildingLocationId() As Integer
        Get
            Return mBuildingLocationId
        End Get
        Set(ByVal Value As Integer)
            mBuildingLocationId = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 and is never checked against BuildingLocationId. A location can therefore name
    ''' itself or an id that does not exist as its parent.
    ''' </summary>
    Private mParentBuildingLocationId As Integer
    Public Property ParentBuildingLocationId() As Integer
        Get
            Return mParentBuildingLocationId
        End Get
        Set(ByVal Value As Integer)
            mParentBuildingLocationId = Value
        End Set
    End Property

    Private mParentBuildingLocationName As String
    Public Property ParentBuildingLocationName() As String
        Get
            Return mParentBuildingLocationName
        End Get
        Set(ByVal Value As String)
            mParentBuildingLocationName = Value
        End Set
    End Property

    Private mBuildingLocationName As String
    Public Property BuildingLocationName() As String
        Get
            Return mBuildingLocationName
        End Get
        Set(ByVal Value As String)
            mBuildingLocationName = Value
        End Set
    End Property

    Private mDescription As String
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' A free-text string; this class defines no allowed type values.
    ''' </summary>
    Private mBuildingLocationType As String
    Public Property BuildingLocationType() As String
        Get
            Return mBuildingLocationType
        End Get
        Set(ByVal Value As String)
            mBuildingLocationType = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer that defaults to 0; this class gives no meaning to particular values.
    ''' </summary>
    Private mRecordStatus As Integer
    Public Property RecordStatus() As Integer
        Get
            Return mRecordStatus
        End Get
        Set(ByVal Value As Integer)
            mRecordStatus = Value
        End Set
    End Property

#End Region

End Class
End Namespace
