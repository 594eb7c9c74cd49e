' Reads and saves the single MasterSettings row against a fresh database for each test.
' ReadSettings loads the row through GetMasterSettingsDetails and fails the test on any error
' message. The update tests change fields, save, and then read the row again to see what was
' stored. Because each test gets its own FreshDatabase, disposed afterwards, an edit made in one
' test never reaches another.
Imports eBioServerLibrary.Data.Admin

''' <summary>
''' The one MasterSettings row: read with the licence state as the code computes it (no valid key is
''' stored), and saved through MasterSettingsManagement.
''' </summary>
Public Class MasterSettingsTests
    Implements IDisposable

    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    Private Shared Function ReadSettings() As MasterSettings
        Dim objError As New ErrorObj
        Dim objSettings As MasterSettings = Nothing
        ' The object is filled through the first argument, and an empty message means the read
        ' worked.
        MasterSettingsManagement.GetMasterSettingsDetails(objSettings, objError)
        Assert.Equal("", objError.Message)
        Return objSettings
    End Function

    <Fact>
    Public Sub SettingsAreReadWithAnInvalidLicenceAndTheEvaluationLimits()
        Dim objSettings As MasterSettings = ReadSettings()
        Assert.Equal({"eTimeTrackLite 6.6", "MS SQL Server", "09:00"}, {objSettings.Version, objSettings.DBType, objSettings.shiftBeginTime})
        Assert.False(objSettings.IsValidLicense)
        Assert.Equal("0000-0000-0000-0000-0000", objSettings.License)
        Assert.Equal({200, 5}, {objSettings.LEmployees, objSettings.LDevices})
        ' The expiry is worked out at read time as seven days from today, so the test compares it
        ' as a yyyy-MM-dd string and not as a fixed date.
        Assert.Equal(Today.AddDays(7).ToString("yyyy-MM-dd"), objSettings.ExpiryDate)
        ' The key column holds a value even though IsValidLicense comes back False.
        Assert.NotEqual("", Db.Execute("select LiecenceKey from MasterSettings"))
    End Sub

    <Fact>
    Public Sub GeneralSettingsAreSavedAndARejectedValueIsRefusedWithItsMessage()
        Dim objError As New ErrorObj
        Dim objSettings As MasterSettings = ReadSettings()
        objSettings.IsFixedShift = True
        objSettings.shiftBeginTime = "22:00"
        objSettings.shiftEndTime = "06:00"
        MasterSettingsManagement.UpdateMasterDetails(objSettings, objError)
        Assert.Equal("", objError.Message)
        Assert.Equal("22:00", ReadSettings().shiftBeginTime)
        ' A fixed shift from 22:00 to 06:00 crosses midnight, and saving it also stores the length
        ' of shift 2 as 8 hours, which is 480 minutes.
        Assert.Equal(480L, Db.Execute("select ShiftDuration from Shifts where ShiftId=2"))

        objSettings.shiftBeginTime = "08:00"
        objSettings.PunchBeginDuration = "soon"
        MasterSettingsManagement.UpdateMasterDetails(objSettings, objError)
        ' The same ErrorObj carries the refusal text, and the begin time of 08:00 set with it is
        ' not stored, because the read still gives 22:00.
        Assert.Equal("Please Enter Punch Begin Duration is Numeric only.", objError.Message)
        Assert.Equal("22:00", ReadSettings().shiftBeginTime)
    End Sub

    <Fact>
    Public Sub ACustomFieldIsSavedByItsColumnName()
        Dim objError As New ErrorObj
        ' The lower-case name "c2" is written to column C2.
        MasterSettingsManagement.SaveCField("c2", "Head Office", objError)
        Assert.Equal("", objError.Message)
        Assert.Equal("Head Office", Db.Execute("select C2 from MasterSettings"))
        MasterSettingsManagement.SaveCField("C2=C1 --", "x", objError)
        ' A name that is not one of the known columns is refused, and the message repeats the
        ' whole name as given.
        Assert.Equal("Unknown field name: C2=C1 --", objError.Message)
    End Sub

    <Fact>
    Public Sub MemoTextsAreSaved()
        Dim objError As New ErrorObj
        Dim objSettings As MasterSettings = ReadSettings()
        objSettings.MemoSignature = "HR Manager"
        objSettings.MemoAbsentText = "You were absent."
        MasterSettingsManagement.UpdateMemoDetails(objSettings, objError)
        Assert.Equal("", objError.Message)
        Assert.Equal({"HR Manager", "You were absent."}, {ReadSettings().MemoSignature, ReadSettings().MemoAbsentText})
    End Sub

End Class
