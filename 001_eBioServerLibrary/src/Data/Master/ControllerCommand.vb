' Represents one command for a controller: the target ControllerId, the panel type, the command
' text and a content list, plus the command id and an integer execution status.
Namespace Data.Master
Public Class ControllerCommand

    Private mControllerCommandId As Integer
    Private mControllerCommandContent As String
    ''' <summary>
    ''' Kept separate from ControllerCommandContent; neither is built from the other here.
    ''' </summary>
    Private mControllerCommandContentList As String
    Private mPanelType As String
    Private mControllerId As Integer
    ''' <summary>
    ''' Starts at 0 and changes only when a caller sets it; the class does not track execution
    ''' itself.
    ''' </summary>
    Private mExecutionStatus As Integer

    Public Property ExecutionStatus() As Integer
        Get
            Return mExecutionStatus
        End Get
        Set(ByVal Value As Integer)
            mExecutionStatus = Value
        End Set
    End Property
    Public Property ControllerCommandId() As Integer
        Get
            Return mControllerCommandId
        End Get
        Set(ByVal Value As Integer)
            mControllerCommandId = Value
        End Set
    End Property
    Public Property ControllerCommandContent() As String
        Get
            Return mControllerCommandContent
        End Get
        Set(ByVal Value As String)
            mControllerCommandContent = Value
        End Set
    End Property
    Public Property ControllerCommandContentList() As String
        Get
            Return mControllerCommandContentList
        End Get
        Set(ByVal Value As String)
            mControllerCommandContentList = Value
        End Set
    End Property
    Public Property PanelType() As String
        Get
            Return mPanelType
        End Get
        Set(ByVal Value As String)
            mPanelType = Value
        End Set
    End Property
    Public Property ControllerId() As Integer
        Get
            Return mControllerId
        End Get
        Set(ByVal Value As Integer)
            mControllerId = Value
        End Set
    End Property

End Class
End Namespace
