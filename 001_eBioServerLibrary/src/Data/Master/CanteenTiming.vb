' Plain record for one canteen timing slot: id, name, code, begin and end times, and a default
' item, with no logic. Begin and end times are strings with no format or order check, so a slot
' whose end comes before its begin is stored exactly as given.
Namespace Data.Master
Public Class CanteenTiming


#Region "CanteenTiming Class Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "CanteenTiming Class Properties"
    Private mCanteenTimingId As Integer
    Public Property CanteenTimingId() As Integer
        Get
            Return mCanteenTimingId
        End Get
        Set(ByVal Value As Integer)
            mCanteenTimingId = Value
        End Set
    End Property

    Private mCanteenTimingName As String
    Public Property CanteenTimingName() As String
        Get
            Return mCanteenTimingName
        End Get
        Set(ByVal Value As String)
            mCanteenTimingName = Value
        End Set
    End Property

    Private mCanteenTimingCode As String
    Public Property CanteenTimingCode() As String
        Get
            Return mCanteenTimingCode
        End Get
        Set(ByVal Value As String)
            mCanteenTimingCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so comparing two begin times as strings gives text order, which matches time
    ''' order only when both use the same zero-padded format.
    ''' </summary>
    Private mBeginTime As String
    Public Property BeginTime() As String
        Get
            Return mBeginTime
        End Get
        Set(ByVal Value As String)
            mBeginTime = Value
        End Set
    End Property

    Private mEndTime As String
    Public Property EndTime() As String
        Get
            Return mEndTime
        End Get
        Set(ByVal Value As String)
            mEndTime = Value
        End Set
    End Property

    ''' <summary>
    ''' A string, not a CanteenItem object, so any link to a canteen item is only through whatever
    ''' text the caller stores here.
    ''' </summary>
    Private mDefaultItem As String
    Public Property DefaultItem() As String
        Get
            Return mDefaultItem
        End Get
        Set(ByVal Value As String)
            mDefaultItem = Value
        End Set
    End Property
#End Region

End Class
End Namespace
