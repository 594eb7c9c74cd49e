' Represents one punch log from a device, joined with employee details such as name, department,
' designation and company. Most properties pass a private field straight through. DeviceDirection,
' however, is computed from the public PunchDirectionId field rather than from the value last
' assigned to it. PunchDirectionId and mVerifyMode are public fields, so they can be changed
' directly without going through any property.
Namespace Data.Master
Public Class DeviceLogs
    Private mDeviceId As Integer
    Private mDeviceEmpCode As String
    Private mDeviceName As String
    ''' <summary>
    ''' LogDate holds a DateTime while LogDateInString holds text; setting one does not update the
    ''' other.
    ''' </summary>
    Private mLogDate As DateTime
    Private mLogDateInString As String
    Private mDownloadDate As String
    ''' <summary>
    ''' Backs the Status property.
    ''' </summary>
    Private mStaus As String
    Private mDesignation As String
    Private mDepartment As String
    Private mCompany As String
    Private mEmpName As String
    Private mWorkCode As String
    Private mdevicedirection As String
    ''' <summary>
    ''' Public field read by the DeviceDirection getter; 0 until assigned.
    ''' </summary>
    Public PunchDirectionId As Integer
    Public mVerifyMode As Integer

    Public Property DeviceId() As Integer
        Get
            Return mDeviceId
        End Get
        Set(ByVal Value As Integer)
            mDeviceId = Value
        End Set
    End Property
    Public Property DeviceDirection() As String
        Get
            ' The Integer is compared with the strings "0" and "3", which VB converts to numbers.
            ' Values 0 and 3 give "in" and every other value gives "out". For example, 1 or 2 read
            ' as "out", and an unset field, which is 0, reads as "in".
            If PunchDirectionId = "0" Or PunchDirectionId = "3" Then
                Return "in"
            Else
                Return "out"
            End If

        End Get
        Set(ByVal Value As String)
            ' The value is saved to mdevicedirection, which the getter never reads. Assigning
            ' "out" therefore still reads back as "in" when PunchDirectionId is 0 or 3.
            mdevicedirection = Value
        End Set
    End Property
    Public Property VerifyMode() As Integer
        Get

            Return mVerifyMode

        End Get
        Set(ByVal Value As Integer)
            mVerifyMode = Value
        End Set
    End Property
    Public Property DeviceEmpCode() As String
        Get
            Return mDeviceEmpCode
        End Get
        Set(ByVal Value As String)
            mDeviceEmpCode = Value
        End Set
    End Property
    Public Property DeviceName() As String
        Get
            Return mDeviceName
        End Get
        Set(ByVal Value As String)
            mDeviceName = Value
        End Set
    End Property
    Public Property LogDate() As DateTime
        Get
            Return mLogDate
        End Get
        Set(ByVal Value As DateTime)
            mLogDate = Value
        End Set
    End Property
    Public Property LogDateInString() As String
        Get
            Return mLogDateInString
        End Get
        Set(ByVal Value As String)
            mLogDateInString = Value
        End Set
    End Property
    Public Property DownloadDate() As String
        Get
            Return mDownloadDate
        End Get
        Set(ByVal Value As String)
            mDownloadDate = Value
        End Set
    End Property

    Public Property Department() As String
        Get
            Return mDepartment
        End Get
        Set(ByVal Value As String)
            mDepartment = Value
        End Set
    End Property
    Public Property Designation() As String
        Get
            Return mDesignation
        End Get
        Set(ByVal Value As String)
            mDesignation = Value
        End Set
    End Property
    Public Property Status() As String

        Get
            Return mStaus
        End Get
        Set(ByVal Value As String)
            mStaus = Value
        End Set
    End Property
    Public Property Company() As String

        Get
            Return mCompany
        End Get
        Set(ByVal Value As String)
            mCompany = Value
        End Set
    End Property

    Public Property EmpName() As String

        Get
            Return mEmpName
        End Get
        Set(ByVal Value As String)
            mEmpName = Value
        End Set
    End Property

    Public Property WorkCode() As String

        Get
            Return mWorkCode
        End Get
        Set(ByVal Value As String)
            mWorkCode = Value
        End Set
    End Property

End Class
End Namespace
