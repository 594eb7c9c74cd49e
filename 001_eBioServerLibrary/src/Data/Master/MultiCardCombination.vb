' Carries one multi-card combination for a door as plain read/write properties with no logic. The
' five group slots, PersonCount and TotalGroupCount are independent Integers. TotalGroupCount is
' therefore not counted from the slots and may disagree with them. The door appears three ways
' (DoorId, DoorNumber, DoorName) with no link among them.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess

Namespace Data.Master
Public Class MultiCardCombination

    Private mMultiCardCombinationId As Integer
    Private mMultiCardCombinationName As String
    ''' <summary>
    ''' ControllerId is exposed as an Integer but stored in this String field, so VB converts on
    ''' each access. Setting 5 stores "5", and reading converts the text back to 5. Before any
    ''' assignment the field is Nothing, which VB converts to 0, so ControllerId reads 0.
    ''' </summary>
    Private mControllerId As String
    Private mDoorId As Integer
    ''' <summary>
    ''' Group1 to Group5 read 0 when not assigned. The class gives no separate marker for an unused
    ''' slot.
    ''' </summary>
    Private mGroup1 As Integer
    Private mGroup2 As Integer
    Private mGroup3 As Integer
    Private mGroup4 As Integer
    Private mGroup5 As Integer
    Private mPersonCount As Integer
    Private mDoorName As String
    ''' <summary>
    ''' DoorNumber is text while DoorId is an Integer; neither is filled from the other.
    ''' </summary>
    Private mDoorNumber As String
    ''' <summary>
    ''' TotalGroupCount is whatever the caller stores. For example, with Group1 and Group2 set and
    ''' TotalGroupCount left alone, it still reads 0.
    ''' </summary>
    Private mTotalGroupCount As Integer

    Public Property TotalGroupCount() As Integer
        Get
            Return mTotalGroupCount
        End Get
        Set(ByVal value As Integer)
            mTotalGroupCount = value
        End Set
    End Property
    Public Property DoorNumber() As String
        Get
            Return mDoorNumber
        End Get
        Set(ByVal value As String)
            mDoorNumber = value
        End Set
    End Property
    Public Property DoorName() As String
        Get
            Return mDoorName
        End Get
        Set(ByVal value As String)
            mDoorName = value
        End Set
    End Property
    Public Property PersonCount() As Integer
        Get
            Return mPersonCount
        End Get
        Set(ByVal value As Integer)
            mPersonCount = value
        End Set
    End Property
    Public Property MultiCardCombinationId() As Integer
        Get
            Return mMultiCardCombinationId
        End Get
        Set(ByVal value As Integer)
            mMultiCardCombinationId = value
        End Set
    End Property
    Public Property MultiCardCombinationName() As String
        Get
            Return mMultiCardCombinationName
        End Get
        Set(ByVal value As String)
            mMultiCardCombinationName = value
        End Set
    End Property
    Public Property ControllerId() As Integer
        Get
            Return mControllerId
        End Get
        Set(ByVal value As Integer)
            mControllerId = value
        End Set
    End Property
    Public Property DoorId() As Integer
        Get
            Return mDoorId
        End Get
        Set(ByVal value As Integer)
            mDoorId = value
        End Set
    End Property
    Public Property Group1() As Integer
        Get
            Return mGroup1
        End Get
        Set(ByVal value As Integer)
            mGroup1 = value
        End Set
    End Property
    Public Property Group2() As Integer
        Get
            Return mGroup2
        End Get
        Set(ByVal value As Integer)
            mGroup2 = value
        End Set
    End Property
    Public Property Group3() As Integer
        Get
            Return mGroup3
        End Get
        Set(ByVal value As Integer)
            mGroup3 = value
        End Set
    End Property
    Public Property Group4() As Integer
        Get
            Return mGroup4
        End Get
        Set(ByVal value As Integer)
            mGroup4 = value
        End Set
    End Property
    Public Property Group5() As Integer
        Get
            Return mGroup5
        End Get
        Set(ByVal value As Integer)
            mGroup5 = value
        End Set
    End Property

End Class
End Namespace
