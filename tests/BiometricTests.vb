' Checks how DeviceManagement stores templates, card numbers, device passwords and groups keyed by
' an employee's code in a device, and how it reads them back. Under xUnit each test gets a new
' instance, so the FreshDatabase field gives it an empty database, and Dispose tears that database
' down afterwards. AddTemplate always uses device code 1005, so repeated calls land on the same
' employee.
Imports eBioServerLibrary.Data.Master

''' <summary>
''' Employees' templates, card numbers and groups as the device endpoints hand them to DeviceManagement.
''' </summary>
Public Class BiometricTests
    Implements IDisposable

    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a template for device code 1005 with device password 1234 and card 998877. It fails the
    ''' test on any error message and returns the object, whose EmployeeId the call has filled in.
    ''' </summary>
    Private Shared Function AddTemplate(ByVal BioType As String, ByVal BioId As Integer, ByVal Bio As String) As EmployeeBio
        Dim objError As New ErrorObj
        Dim objBio As New EmployeeBio With {.EmployeeCodeInDevice = "1005", .BioType = BioType, .BioVersion = "10", .BioId = BioId, .Bio = Bio, .Group = "1"}
        DeviceManagement.AddEmployeeBio(objBio, "1234", "998877", "", objError)
        Assert.Equal("", objError.Message)
        Return objBio
    End Function

    <Fact>
    Public Sub TemplatesAreStoredForADeviceCodeReadBackAndFingerprintsDeleted()
        Dim objError As New ErrorObj
        ' The first call creates the employee. The second fingerprint with BioId 0 replaces FP-0
        ' instead of adding a row, as the read-back of exactly two templates shows.
        Dim intId As Integer = AddTemplate("FingerPrint", 0, "FP-0").EmployeeId
        AddTemplate("FingerPrint", 0, "FP-0b")
        AddTemplate("Face", 50, "FACE-50")

        Dim dvEmployees As DataView = Nothing
        DeviceManagement.GetEmployeeBioDetails(dvEmployees, objError)
        ' An employee created from an upload is named after its device code. The second argument
        ' of AddEmployeeBio lands as the device password and the third as the card.
        Assert.Equal({"1005", "998877", "1234"}, {CStr(dvEmployees(0)("EmployeeName")), CStr(dvEmployees(0)("EmployeeRFIDNumber")), CStr(dvEmployees(0)("EmployeeDevicePassword"))})
        Dim arrTemplates As New ArrayList
        DeviceManagement.GetEmployeeBioDetailsByEmployeeId(arrTemplates, intId, objError)
        Assert.Equal({"FingerPrint FP-0b", "Face"}, arrTemplates.Cast(Of EmployeeBio).Select(Function(objBio) If(objBio.BioType = "Face", "Face", objBio.BioType & " " & objBio.Bio)))
        ' The face template is read back, but its Bio is not the text that was stored.
        Assert.NotEqual("FACE-50", arrTemplates.Cast(Of EmployeeBio).Last().Bio)

        DeviceManagement.UpdateEmployeeRFIDById(intId, "4455", objError)
        DeviceManagement.UpdateEmployeeGroupById(intId, "2", objError)
        ' The card and group updates stick, and deleting fingerprints leaves only the face
        ' template, as the two queries below check.
        DeviceManagement.DeleteEmployeeFpByEmployeeId(intId, objError)
        Assert.Equal("", objError.Message)
        Assert.Equal("4455 2", Db.Execute("select EmployeeRFIDNumber || ' ' || EmployeeDeviceGroup from Employees where EmployeeId=?", intId))
        Assert.Equal("Face", Db.Execute("select group_concat(BioType) from EmployeesBio"))
    End Sub

    <Fact>
    Public Sub TheEmployeeIdIsFoundByTheDeviceCode()
        Dim intExpected As Integer = AddTemplate("FingerPrint", 0, "FP-0").EmployeeId
        Dim intId As Integer = 0
        DeviceManagement.GetEmployeeIdByEmployeeDeviceCode("1005", intId)
        Assert.Equal(intExpected, intId)
    End Sub

    <Fact>
    Public Sub ADeviceCodeWhosePlaceholderCannotBeAddedStoresNothingOnAnotherEmployee()
        Dim objError As New ErrorObj
        ' Employee 1006 has device code 2006, so an upload for device code 1006 collides with its
        ' employee code. The call must report an error, leave that employee's password empty and
        ' store no template at all.
        EmployeeManagement.AddEmployee(New Employee With {.EmployeeCode = "1006", .EmployeeName = "Owner", .DeviceCode = "2006", .CompanyId = 1, .DepartmentId = 1, .CategoryId = 1, .DOJ = Today, .DOC = Today}, objError)
        Assert.Equal("", objError.Message)
        DeviceManagement.AddEmployeeBio(New EmployeeBio With {.EmployeeCodeInDevice = "1006", .BioType = "FingerPrint", .BioVersion = "10", .BioId = 0, .Bio = "FP-0", .Group = "1"}, "1234", "998877", "", objError)
        Assert.NotEqual("", objError.Message)
        Assert.Equal("| 0", Db.Execute("select ifnull(EmployeeDevicePassword, '') || '| ' || (select count(*) from EmployeesBio) from Employees where EmployeeCode='1006'"))
    End Sub

End Class
