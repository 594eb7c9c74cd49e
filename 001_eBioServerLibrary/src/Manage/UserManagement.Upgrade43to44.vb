' Upgrades the database from version 4.3 to 4.4, acting only when MasterSettings holds the exact
' 4.3 version string. Schema changes are chosen by DBTypeCode: each case adds a LeaveTypeId column
' to AttendanceLogs, and two of them also create PunchTimeDetails. The new column is then filled
' by matching each attendance row's LeaveType text against the leave types from
' LeaveTypeManagement. The version is stamped last.
Imports System.Data.OleDb
Imports eBioServerLibrary.DatabaseConnection
Imports eBioServerLibrary.NonQueries
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Utils
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.eBioData
Imports eBioServerLibrary.Tasty
Imports eBioServerLibrary.Manage.LeaveTypeManagement

Namespace Manage
    Partial Public Class UserManagement
        Inherits DatabaseConnection

#Region "Member Functions"


#Region "Update Functions"

#Region "Upgrade 4.3 to 4.4"
        ''' <summary>
        ''' Once the version has been rewritten to 4.4, calling this again does nothing.
        ''' </summary>
        Public Shared Sub UPdateVersion43to44()
            setupDB()
            Dim MyDataReader As OleDbDataReader
            Dim MyOleDbCommand As OleDbCommand
            Dim strVersion As String = ""
            MyOleDbCommand = New OleDbCommand
            MyOleDbCommand.CommandText = "select Version from MasterSettings"
            MyDataReader = MyExecuteReader(MyOleDbCommand)
            ' Only the first MasterSettings row is read. If the table is empty, strVersion stays
            ' empty and no upgrade runs.
            If MyDataReader.Read() = True Then
                strVersion = MyDataReader("Version")
            End If
            ' The reader is closed before the same command object is reused for the statements
            ' below.
            MyDataReader.Close()
            If strVersion = "eTimeTrackLite 4.3" Then

                ' A type code not listed here skips the schema changes but still runs the data
                ' updates that follow.
                Select Case DBTypeCode
                    Case "123"
                        ' Exceptions are swallowed, so a column or table that already exists does
                        ' not stop the upgrade.
                        Try

                            MyOleDbCommand.CommandText = "ALTER TABLE AttendanceLogs ADD  LeaveTypeId NUMBER(10,0)"
                            MyExecuteNonQuery(MyOleDbCommand)

                        Catch ex As Exception
                            'nothing need to executable

                        End Try

                    Case "789"
                        ' The CREATE TABLE shares this Try, so if the ALTER fails, the table is
                        ' not created either.
                        Try

                            MyOleDbCommand.CommandText = "ALTER TABLE AttendanceLogs ADD  LeaveTypeId  int"
                            MyExecuteNonQuery(MyOleDbCommand)

                            MyOleDbCommand.CommandText = "Create Table PunchTimeDetails(PunchTimeDetailsId Int identity(1,1), tktno Nvarchar(255), hhmm Float, tmmm Float, hh_mm Float, flag Nvarchar(255) , [date] DateTime, sno float , INOUT Nvarchar(255) , Constraint PunchTimeDetails_Pk Primary Key (PunchTimeDetailsId))"
                            MyExecuteNonQuery(MyOleDbCommand)


                        Catch ex As Exception
                            'nothing need to executable

                        End Try
                    Case "319"
                        Try

                            MyOleDbCommand.CommandText = "ALTER TABLE AttendanceLogs ADD Column LeaveTypeId NUMBER "
                            MyExecuteNonQuery(MyOleDbCommand)

                            MyOleDbCommand.CommandText = "Create Table PunchTimeDetails(PunchTimeDetailsId AUTOINCREMENT Not Null Primary key,  tktno Text(255), hhmm Number, tmmm Number, hh_mm Number, flag Text(255) , [date] DateTime, sno Number  , INOUT Text(255) )"
                            MyExecuteNonQuery(MyOleDbCommand)

                        Catch ex As Exception
                            'nothing need to executable

                        End Try


                End Select

                ' This update is not wrapped in a Try, so a failure here propagates and leaves the
                ' version at 4.3. Rows whose LeaveType matches no leave type keep the value 0.
                MyOleDbCommand.CommandText = "Update  AttendanceLogs set LeaveTypeId=0"
                MyExecuteNonQuery(MyOleDbCommand)

                'Correct leave types as on that day
                Dim ErrObj As eBioServerLibrary.Data.Common.ErrorObj
                ErrObj = New eBioServerLibrary.Data.Common.ErrorObj()
                Dim i = 0
                Dim LeaveTypeDetails As New ArrayList
                ' Fills LeaveTypeDetails with RecordList items that carry an Id and a Name.
                LeaveTypeManagement.GetAllLeaveTypeList(LeaveTypeDetails, ErrObj) ''update for leaveID

                While (LeaveTypeDetails.Count() > i)

                    ' The name has every "del_" removed, is trimmed, and has its quotes doubled.
                    ' For example, "del_Sick Leave" with Id 3 gives LeaveTypeId=3 where
                    ' LeaveType='Sick Leave'.
                    MyOleDbCommand.CommandText = "Update  AttendanceLogs set LeaveTypeId=" & DirectCast(LeaveTypeDetails(i), eBioServerLibrary.Data.Common.RecordList).Id & "  where LeaveType='" & Trim(DirectCast(LeaveTypeDetails(i), eBioServerLibrary.Data.Common.RecordList).Name.Replace("del_", "")).Replace("'", "''") & "'"
                    MyExecuteNonQuery(MyOleDbCommand)


                    i = i + 1
                End While

                ' Running this last means a run that fails earlier keeps version 4.3 and can be
                ' retried.
                MyOleDbCommand.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.4'"
                MyExecuteNonQuery(MyOleDbCommand)

            End If
        End Sub
#End Region
#End Region

#End Region
    End Class
End Namespace
