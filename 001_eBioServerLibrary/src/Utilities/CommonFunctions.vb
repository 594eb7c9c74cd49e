Imports System.Text.RegularExpressions
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Utilities
''' <summary>
''' Validation and formatting helpers shared by the Manage classes and the pages.
''' </summary>
Public Class CommonFunctions

    Public Shared Function ValidateNumeric(ByVal Value As Object) As Boolean
        Return IsNumeric(Value)
    End Function

    Public Shared Function ValidateInteger(ByVal Value As String) As Boolean
        Dim intValue As Integer
        Return Integer.TryParse(Trim(Value), intValue)
    End Function

    ''' <summary>
    ''' True when the text is a date or date and time, e.g. "2000-4-1" or "2024-01-15 08:30".
    ''' </summary>
    Public Shared Function ValidateTime(ByVal Value As String) As Boolean
        Return IsDate(Value)
    End Function

    ''' <summary>
    ''' True when the text holds one of the characters that names may not carry: [ ] ' ! @ % #
    ''' </summary>
    Public Shared Function CheckSpecialCharacters(ByVal Value As String) As Boolean
        Return If(Value, "").IndexOfAny("[]'!@%#".ToCharArray()) >= 0
    End Function

    Public Shared Function IsValidEMailAddress(ByVal Value As String) As Boolean
        Return Regex.IsMatch(Trim(If(Value, "")), "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    Public Shared Function PrefixZero(ByVal Value As Integer, ByVal Width As Integer) As String
        Return Value.ToString().PadLeft(Width, "0"c)
    End Function

    ''' <summary>
    ''' Splits a code into the text before its trailing digits and those digits, so that codes sort
    ''' by number: "EMP012" gives "EMP" and "12"; a code with no trailing digits gives 0.
    ''' </summary>
    Public Shared Sub BreakStringIntoStringandNumber(ByVal Code As String, ByRef StringPart As String, ByRef NumericPart As String)
        Dim objMatch As Match = Regex.Match(Trim(If(Code, "")), "^(.*?)(\d*)$")
        StringPart = objMatch.Groups(1).Value
        NumericPart = If(objMatch.Groups(2).Value = "", "0", CStr(CLng(Right(objMatch.Groups(2).Value, 18))))
    End Sub

    ''' <summary>
    ''' A card number as the devices take it: ten hex digits in brackets.
    ''' </summary>
    Public Shared Sub ConvertToHex(ByVal CardNumber As Integer, ByRef HexCard As String)
        HexCard = "[" & Hex(CardNumber).PadLeft(10, "0"c) & "]"
    End Sub

    ''' <summary>
    ''' Fills year, month and day lists (years from ten back to ten ahead) and selects today.
    ''' </summary>
    Public Shared Sub LoadCalender(ByVal Year As DropDownList, ByVal Month As DropDownList, ByVal Day As DropDownList)
        LoadCalender(Year.Items, Month.Items, Day.Items)
        Year.SelectedValue = Now.ToString("yyyy") : Month.SelectedValue = Now.ToString("MM") : Day.SelectedValue = Now.ToString("dd")
    End Sub

    Public Shared Sub LoadCalender(ByVal Year As HtmlSelect, ByVal Month As HtmlSelect, ByVal Day As HtmlSelect)
        LoadCalender(Year.Items, Month.Items, Day.Items)
        Year.Value = Now.ToString("yyyy") : Month.Value = Now.ToString("MM") : Day.Value = Now.ToString("dd")
    End Sub

    Public Shared Sub LoadTime(ByVal Hour As DropDownList, ByVal Minute As DropDownList)
        FillNumbers(Hour.Items, 0, 23, 2)
        FillNumbers(Minute.Items, 0, 59, 2)
    End Sub

    Private Shared Sub LoadCalender(ByVal Year As ListItemCollection, ByVal Month As ListItemCollection, ByVal Day As ListItemCollection)
        FillNumbers(Year, Now.Year - 10, Now.Year + 10, 4)
        FillNumbers(Month, 1, 12, 2)
        FillNumbers(Day, 1, 31, 2)
    End Sub

    Private Shared Sub FillNumbers(ByVal Items As ListItemCollection, ByVal FromValue As Integer, ByVal ToValue As Integer, ByVal Width As Integer)
        Items.Clear()
        For intValue As Integer = FromValue To ToValue
            Items.Add(PrefixZero(intValue, Width))
        Next
    End Sub

End Class
End Namespace
