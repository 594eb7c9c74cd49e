' Holds one set of export-format settings in memory as plain read/write properties, with no logic,
' validation or storage of its own. Each property reads and writes exactly one private field. A
' caller fills an instance and hands it on, and any later reader sees the last value assigned;
' nothing resets or derives a value. Until set, the Boolean properties read False and the String
' properties read Nothing, so readers must treat Nothing as "not configured".
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess


Namespace Data.Master
''' <summary>
''' The three database status flags, the nine name and format pairs and the directory and break
''' values are independent. Setting one never changes another, so any consistency among them is the
''' caller's job.
''' </summary>
Public Class FormatSettings

    ''' <summary>
    ''' Backing flag for UploadlogToTxtFile. It reads False until assigned and is never changed by
    ''' any other member.
    ''' </summary>
    Private M_UploadlogToTxtFile As Boolean
    Private M_FileName As String
    Private M_PrefixFileName As String
    Private M_FileExtension As String
    ''' <summary>
    ''' Kept as a String, so a separator of more than one character is stored as given; the class
    ''' never checks its length.
    ''' </summary>
    Private M_FieldSeperator As String
    ''' <summary>
    ''' Field_1 to Field_9 names line up with Field_1 to Field_9 formats only by their number. No
    ''' array or loop ties them, so a tenth field needs a new field and property in both groups.
    ''' </summary>
    Private M_Field_1_Name As String
    Private M_Field_2_Name As String
    Private M_Field_3_Name As String
    Private M_Field_4_Name As String
    Private M_Field_5_Name As String
    Private M_Field_6_Name As String
    Private M_Field_7_Name As String
    Private M_Field_8_Name As String
    Private M_Field_9_Name As String
    Private M_Field_1_Format As String
    Private M_Field_2_Format As String
    Private M_Field_3_Format As String
    Private M_Field_4_Format As String
    ''' <summary>
    ''' The lowercase "format" in these backing fields has no effect. VB identifiers are
    ''' case-insensitive, and each field is reached only through its own Field_N_Format property.
    ''' </summary>
    Private M_Field_5_format As String
    Private M_Field_6_format As String
    Private M_Field_7_format As String
    Private M_Field_8_format As String
    Private M_Field_9_format As String

    Private M_Out_Dir_lbl_Name As String
    Private M_Out_Dir_txtBox_name As String

    Private M_Out_Dir_txtbox_Value As String
    Private M_In_Dir_txtbox_Value As String
    Private M_BreakIn_txtbx_value As String
    Private M_BreakOut_txtbx_value As String

    ''' <summary>
    ''' These are three separate Booleans, so more than one may be True at the same time; the class
    ''' does not enforce a single choice.
    ''' </summary>
    Private M_SqlStatus As Boolean
    Private M_MSAccessStatus As Boolean
    Private M_OracleStatus As Boolean

    Public Property SqlStatus() As Boolean
        Get
            Return M_SqlStatus
        End Get
        Set(ByVal value As Boolean)
            M_SqlStatus = value
        End Set
    End Property

    Public Property MSAccessStatus() As Boolean
        Get
            Return M_MSAccessStatus
        End Get
        Set(ByVal value As Boolean)
            M_MSAccessStatus = value
        End Set
    End Property

    Public Property UploadlogToTxtFile() As Boolean
        Get
            Return M_UploadlogToTxtFile
        End Get
        Set(ByVal value As Boolean)
            M_UploadlogToTxtFile = value
        End Set
    End Property


    Public Property OracleStatus() As Boolean
        Get
            Return M_OracleStatus
        End Get
        Set(ByVal value As Boolean)
            M_OracleStatus = value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return M_FileName
        End Get
        Set(ByVal value As String)
            M_FileName = value
        End Set
    End Property

    Public Property PrefixFileName() As String
        Get
            Return M_PrefixFileName
        End Get
        Set(ByVal value As String)
            M_PrefixFileName = value
        End Set
    End Property

    ''' <summary>
    ''' The public name is spelled FileExtenstion while its field is M_FileExtension. Callers, and
    ''' any binding by name, must use the property spelling as it stands.
    ''' </summary>
    Public Property FileExtenstion() As String
        Get
            Return M_FileExtension
        End Get
        Set(ByVal value As String)
            M_FileExtension = value
        End Set
    End Property

    Public Property FieldSeperator() As String
        Get
            Return M_FieldSeperator
        End Get
        Set(ByVal value As String)
            M_FieldSeperator = value
        End Set
    End Property

    ''' <summary>
    ''' Returns whatever was last assigned, Nothing included, with no trimming or defaulting.
    ''' </summary>
    Public Property Field_1_Name() As String
        Get
            Return M_Field_1_Name
        End Get
        Set(ByVal value As String)
            M_Field_1_Name = value
        End Set
    End Property

    Public Property Field_2_Name() As String
        Get
            Return M_Field_2_Name
        End Get
        Set(ByVal value As String)
            M_Field_2_Name = value
        End Set
    End Property

    Public Property Field_3_Name() As String
        Get
            Return M_Field_3_Name
        End Get
        Set(ByVal value As String)
            M_Field_3_Name = value
        End Set
    End Property

    Public Property Field_4_Name() As String
        Get
            Return M_Field_4_Name
        End Get
        Set(ByVal value As String)
            M_Field_4_Name = value
        End Set
    End Property

    Public Property Field_5_Name() As String
        Get
            Return M_Field_5_Name
        End Get
        Set(ByVal value As String)
            M_Field_5_Name = value
        End Set
    End Property

    Public Property Field_6_Name() As String
        Get
            Return M_Field_6_Name
        End Get
        Set(ByVal value As String)
            M_Field_6_Name = value
        End Set
    End Property

    Public Property Field_7_Name() As String
        Get
            Return M_Field_7_Name
        End Get
        Set(ByVal value As String)
            M_Field_7_Name = value
        End Set
    End Property

    Public Property Field_8_Name() As String
        Get
            Return M_Field_8_Name
        End Get
        Set(ByVal value As String)
            M_Field_8_Name = value
        End Set
    End Property

    Public Property Field_9_Name() As String
        Get
            Return M_Field_9_Name
        End Get
        Set(ByVal value As String)
            M_Field_9_Name = value
        End Set
    End Property

    ''' <summary>
    ''' Format strings are stored exactly as given; nothing here parses or checks them, so a
    ''' malformed pattern is not caught in this class.
    ''' </summary>
    Public Property Field_1_Format() As String
        Get
            Return M_Field_1_Format
        End Get
        Set(ByVal value As String)
            M_Field_1_Format = value
        End Set
    End Property

    Public Property Field_2_Format() As String
        Get
            Return M_Field_2_Format
        End Get
        Set(ByVal value As String)
            M_Field_2_Format = value
        End Set
    End Property

    Public Property Field_3_Format() As String
        Get
            Return M_Field_3_Format
        End Get
        Set(ByVal value As String)
            M_Field_3_Format = value
        End Set
    End Property

    Public Property Field_4_Format() As String
        Get
            Return M_Field_4_Format
        End Get
        Set(ByVal value As String)
            M_Field_4_Format = value
        End Set
    End Property

    Public Property Field_5_Format() As String
        Get
            Return M_Field_5_format
        End Get
        Set(ByVal value As String)
            M_Field_5_format = value
        End Set
    End Property

    Public Property Field_6_Format() As String
        Get
            Return M_Field_6_format
        End Get
        Set(ByVal value As String)
            M_Field_6_format = value
        End Set
    End Property

    Public Property Field_7_Format() As String
        Get
            Return M_Field_7_format
        End Get
        Set(ByVal value As String)
            M_Field_7_format = value
        End Set
    End Property

    Public Property Field_8_Format() As String
        Get
            Return M_Field_8_format
        End Get
        Set(ByVal value As String)
            M_Field_8_format = value
        End Set
    End Property

    Public Property Field_9_Format() As String
        Get
            Return M_Field_9_format
        End Get
        Set(ByVal value As String)
            M_Field_9_format = value
        End Set
    End Property

    ''' <summary>
    ''' These three string properties are stored separately; the class keeps no link between
    ''' Out_Dir_lbl_Name, Out_Dir_txtBox_name and Out_Dir_txtbox_Value.
    ''' </summary>
    Public Property Out_Dir_lbl_Name() As String
        Get
            Return M_Out_Dir_lbl_Name
        End Get
        Set(ByVal value As String)
            M_Out_Dir_lbl_Name = value
        End Set
    End Property
    Public Property Out_Dir_txtBox_name() As String
        Get
            Return M_Out_Dir_txtBox_name
        End Get
        Set(ByVal value As String)
            M_Out_Dir_txtBox_name = value
        End Set
    End Property
    Public Property Out_Dir_txtbox_Value() As String
        Get
            Return M_Out_Dir_txtbox_Value
        End Get
        Set(ByVal value As String)
            M_Out_Dir_txtbox_Value = value
        End Set
    End Property

    ''' <summary>
    ''' The input and output directory values are separate strings with no path checks. A missing or
    ''' relative path passes through unchanged.
    ''' </summary>
    Public Property In_Dir_txtbox_Value() As String
        Get
            Return M_In_Dir_txtbox_Value
        End Get
        Set(ByVal value As String)
            M_In_Dir_txtbox_Value = value
        End Set
    End Property

    ''' <summary>
    ''' The break values are Strings, not times or numbers. The class does no parsing, so a value
    ''' such as 13:00 stays text.
    ''' </summary>
    Public Property BreakIn_txtbx_value() As String
        Get
            Return M_BreakIn_txtbx_value
        End Get
        Set(ByVal value As String)
            M_BreakIn_txtbx_value = value
        End Set
    End Property

    Public Property BreakOut_txtbx_value() As String
        Get
            Return M_BreakOut_txtbx_value
        End Get
        Set(ByVal value As String)
            M_BreakOut_txtbx_value = value
        End Set
    End Property


End Class
End Namespace
