' Carries one linkage-setting record as plain read/write properties with no behaviour. Only the
' id, ControllerId and RecordStatus are numbers. The event type, input and output addresses,
' output type and output time are all kept as text, so nothing here checks or converts them. Unset
' Integers read 0 and unset Strings read Nothing.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess

Namespace Data.Master

Public Class LinkageSetting

    Private mLinkageSettingId As Integer
    ''' <summary>
    ''' ControllerId is an Integer here, while MultiCardCombination stores a value of the same name
    ''' in a String field. A value moving between the two goes through a conversion.
    ''' </summary>
    Private mControllerId As Integer
    Private mLinkageSettingName As String
    Private mEventType As String
    Private mInAddr As String
    Private mOutType As String
    Private mOutAddr As String
    ''' <summary>
    ''' OutTime is a String, so a time is stored exactly as written and never checked for range.
    ''' </summary>
    Private mOutTime As String
    ''' <summary>
    ''' Reserved is carried like any other String; the class gives it no special handling.
    ''' </summary>
    Private mReserved As String
    Private mRecordStatus As Integer

    Public Property LinkageSettingId() As Integer
        Get
            Return mLinkageSettingId
        End Get
        Set(ByVal value As Integer)
            mLinkageSettingId = value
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
    Public Property LinkageSettingName() As String
        Get
            Return mLinkageSettingName
        End Get
        Set(ByVal value As String)
            mLinkageSettingName = value
        End Set
    End Property
    Public Property EventType() As String
        Get
            Return mEventType
        End Get
        Set(ByVal value As String)
            mEventType = value
        End Set
    End Property
    Public Property InAddr() As String
        Get
            Return mInAddr
        End Get
        Set(ByVal value As String)
            mInAddr = value
        End Set
    End Property
    Public Property OutType() As String
        Get
            Return mOutType
        End Get
        Set(ByVal value As String)
            mOutType = value
        End Set
    End Property
    Public Property OutAddr() As String
        Get
            Return mOutAddr
        End Get
        Set(ByVal value As String)
            mOutAddr = value
        End Set
    End Property
    Public Property OutTime() As String
        Get
            Return mOutTime
        End Get
        Set(ByVal value As String)
            mOutTime = value
        End Set
    End Property

    Public Property Reserved() As String
        Get
            Return mReserved
        End Get
        Set(ByVal value As String)
            mReserved = value
        End Set
    End Property
    Public Property RecordStatus() As Integer
        Get
            Return mRecordStatus
        End Get
        Set(ByVal value As Integer)
            mRecordStatus = value
        End Set
    End Property

End Class
End Namespace
