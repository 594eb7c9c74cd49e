' Plain record for one canteen item: id, name, code, a second name, and the employee and employer
' contribution amounts. Contributions are strings, so they must be parsed before any arithmetic.
' Nothing checks that they are numeric or adds them together.
Namespace Data.Master
Public Class CanteenItem


#Region "CanteenItem Class Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "CanteenItem Class Properties"
    Private mCanteenItemId As Integer
    Public Property CanteenItemId() As Integer
        Get
            Return mCanteenItemId
        End Get
        Set(ByVal Value As Integer)
            mCanteenItemId = Value
        End Set
    End Property

    Private mCanteenItemName As String
    Public Property CanteenItemName() As String
        Get
            Return mCanteenItemName
        End Get
        Set(ByVal Value As String)
            mCanteenItemName = Value
        End Set
    End Property

    Private mCanteenItemCode As String
    Public Property CanteenItemCode() As String
        Get
            Return mCanteenItemCode
        End Get
        Set(ByVal Value As String)
            mCanteenItemCode = Value
        End Set
    End Property

    Private mCanteenItemSName As String
    Public Property CanteenItemSName() As String
        Get
            Return mCanteenItemSName
        End Get
        Set(ByVal Value As String)
            mCanteenItemSName = Value
        End Set
    End Property

    Private mAllowedDays As String
    ''' <summary>
    ''' Stored as text, so a value such as "12.50" stays a string until a caller converts it. An
    ''' unset value reads as Nothing, not zero.
    ''' </summary>
    Private mEmployeeContribution As String
    Public Property EmployeeContribution() As String
        Get
            Return mEmployeeContribution
        End Get
        Set(ByVal Value As String)
            mEmployeeContribution = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of EmployeeContribution; setting one does not change the other or limit their
    ''' sum.
    ''' </summary>
    Private mEmployerContribution As String
    Public Property EmployerContribution() As String
        Get
            Return mEmployerContribution
        End Get
        Set(ByVal Value As String)
            mEmployerContribution = Value
        End Set
    End Property

#End Region

End Class
End Namespace
