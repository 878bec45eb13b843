''' <summary>
''' Holds one stored custom report's metadata and wraps the CYVOVO.ReportDataList calls that add,
''' edit, delete, list and export stored reports. Listing reads a DataTable, and FillList turns each
''' row into an instance, deriving the display name and a local .rpt file name from the report type
''' through CustomReportTypeList. Before a report is used, MakeSafeFileName writes its stored bytes
''' to that file if it is absent. DeleteTemproryFile removes the file afterwards, so the file exists
''' only between those two calls.
''' </summary>
Public Class CustomReportData
    Private _ID As Integer
    Private _ReportType As CustomReportType
    Private _ReportName As String
    Private _ReportFileName As String
    Private _IsDefault As Boolean
    Private _Desc As String
    Private _LastModifiedDate As Date
    Private _GroupId As String

    ''' <summary>
    ''' Leaves every field at its default: zero ID, Nothing strings, False and the minimum Date.
    ''' LastModifiedDate cannot be changed afterwards because its property has no setter.
    ''' </summary>
    Sub New()

    End Sub
    ''' <summary>
    ''' Used by FillList, and the only way to give LastModifiedDate a value.
    ''' </summary>
    Public Sub New(
                   ByVal ID As Integer,
                   ByVal ReportType As CustomReportType,
                   ByVal ReportName As String,
                   ByVal ReportFileName As String,
                   ByVal IsDefault As Boolean,
                   ByVal Desc As String,
                   ByVal LastModifiedDate As Date,
                   ByVal GroupId As String)
        _ID = ID
        _ReportType = ReportType
        _ReportName = ReportName
        _ReportFileName = ReportFileName
        _IsDefault = IsDefault
        _Desc = Desc
        _LastModifiedDate = LastModifiedDate
        _GroupId = GroupId
    End Sub
  
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal Value As Integer)
            _ID = Value
        End Set
    End Property
    Public Property ReportType() As CustomReportType
        Get
            Return _ReportType
        End Get
        Set(ByVal Value As CustomReportType)
            _ReportType = Value
        End Set
    End Property
    Public Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal Value As String)
            _ReportName = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds a bare file name with no folder, so SaveReport, MakeSafeFileName and
    ''' DeleteTemproryFile resolve it against the process's current directory.
    ''' </summary>
    Public Property FileName() As String
        Get
            Return _ReportFileName
        End Get
        Set(ByVal Value As String)
            _ReportFileName = Value
        End Set
    End Property
    Public Property IsDefault() As Boolean
        Get
            Return _IsDefault
        End Get
        Set(ByVal Value As Boolean)
            _IsDefault = Value
        End Set
    End Property
    Public Property Desc() As String
        Get
            Return _Desc
        End Get
        Set(ByVal Value As String)
            _Desc = Value
        End Set
    End Property

    Public ReadOnly Property LastModifiedDate() As Date
        Get
            Return _LastModifiedDate
        End Get
    End Property

    Public Property GroupId() As String
        Get
            Return _GroupId
        End Get
        Set(ByVal Value As String)
            _GroupId = Value
        End Set
    End Property

#Region "Methods"
    ''' <summary>
    ''' Returns whatever Insert returns; the ByRef byte array is handed straight through.
    ''' </summary>
    Public Shared Function Add(
                              ByVal ReportType As CustomReportType,
                              ByVal IsDefault As Boolean,
                              ByVal Desc As String,
                              ByRef ReportData() As Byte,
                              ByVal GroupId As String
                              ) As Integer

        Return CYVOVO.ReportDataList.Insert(ReportType, IsDefault, Desc, ReportData, GroupId)

    End Function
    ''' <summary>
    ''' This overload also replaces the stored report bytes, while the overload below updates only
    ''' the type, default flag, description and group.
    ''' </summary>
    Public Shared Function Edit(
                               ByVal ID As Integer,
                              ByVal ReportType As CustomReportType,
                             ByVal IsDefault As Boolean,
                             ByRef ReportData() As Byte,
                             ByVal Desc As String,
                             ByVal GroupId As String
                             ) As Integer

        Return CYVOVO.ReportDataList.UpdateReportData(ID, ReportType, IsDefault, ReportData, Desc, GroupId)

    End Function
    Public Shared Function Edit(
                              ByVal ID As Integer,
                              ByVal ReportType As CustomReportType,
                             ByVal IsDefault As Boolean,
                             ByVal Desc As String,
                             ByVal GroupId As String
                             ) As Integer

        Return CYVOVO.ReportDataList.UpdateReportData(ID, ReportType, IsDefault, Desc, GroupId)

    End Function
    ''' <summary>
    ''' Returns True whatever happens, so a failure in Delete reaches the caller only as an
    ''' exception.
    ''' </summary>
    Public Shared Function Remove(ByVal ID As Integer) As Boolean
        CYVOVO.ReportDataList.Delete(ID)
        Return True
    End Function
    ''' <summary>
    ''' Like Remove, it reports True unconditionally and lets exceptions from the list call
    ''' propagate.
    ''' </summary>
    Public Shared Function ChangeDefault(ByVal ID As Integer, ByVal ReportType As CustomReportType, ByVal IsDefault As Boolean) As Boolean
        CYVOVO.ReportDataList.ChangeDefault(ID, ReportType, IsDefault)
        Return True
    End Function
    ''' <summary>
    ''' WriteAllBytes creates the file, or overwrites an existing one, with the bytes fetched for
    ''' ID.
    ''' </summary>
    Public Shared Sub SaveReport(ByVal ID As Integer, ByVal FileName As String)
        IO.File.WriteAllBytes(FileName, CYVOVO.ReportDataList.GetReportData(ID))
    End Sub
    ''' <summary>
    ''' An existing file is reused without comparing it to the stored bytes. Any exception from the
    ''' check or the write is swallowed, so callers cannot tell whether the file was produced.
    ''' </summary>
    Public Shared Sub MakeSafeFileName(C As CustomReportData)
        Try
            If Not IO.File.Exists(C.FileName) Then 'agar rpt dar anja mojud nemibashad
                'baiad rpt ra an ja copy konim ke bia ejra konim
                CustomReportData.SaveReport(C.ID, C.FileName)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Removes the file that MakeSafeFileName wrote, and does nothing when no file is there.
    ''' </summary>
    Public Shared Sub DeleteTemproryFile(C As CustomReportData)
        If IO.File.Exists(C.FileName) Then
            IO.File.Delete(C.FileName)
        End If
    End Sub

    Public Shared Function LoadReportDataList() As List(Of CustomReportData)
        Dim dt As DataTable = CYVOVO.ReportDataList.GetList()
        Return FillList(dt)
    End Function
    ''' <summary>
    ''' Passes the enum as its integer value through CInt, together with the group filter.
    ''' </summary>
    Public Shared Function LoadReportDataList(ByVal ReportType As CustomReportType, GroupId As String) As List(Of CustomReportData)
        Dim dt As DataTable = CYVOVO.ReportDataList.GetListByReportType(CInt(ReportType), GroupId)
        Return FillList(dt)
    End Function
    ''' <summary>
    ''' Each row must supply ID, ReportType, IsDefault, Desc, LastModifiedDate and GroupId columns.
    ''' A DBNull in ID, ReportType, IsDefault or LastModifiedDate makes Convert throw, while a
    ''' DBNull Desc or GroupId becomes an empty string.
    ''' </summary>
    Private Shared Function FillList(dataTable As DataTable) As List(Of CustomReportData)
        Dim list As New List(Of CustomReportData)

        Dim ID As Integer
        Dim reportType As CustomReportType
        Dim reportName As String
        Dim Filename As String
        Dim isDefault As Boolean
        Dim Desc As String
        Dim LastModifiedDate As Date
        Dim GroupId As String

        For Each dr As DataRow In dataTable.Rows
            ID = Convert.ToInt32(dr("ID"))
            reportType = CType(Convert.ToInt32(dr("ReportType")), CustomReportType)
            ' The name comes from the type lookup, not from the row, so all reports of one type
            ' share a display name.
            reportName = CustomReportTypeList.GetReportName(reportType)
            ' For example, a row of type CRP_Factor_Sell_Custom with ID 7 gives
            ' CRP_Factor_Sell_Custom_7.rpt. The ID suffix keeps several reports of the same type
            ' from writing to one file.
            Filename = CustomReportTypeList.GetFileName(reportType) & "_" & ID.ToString() & ".rpt"
            isDefault = Convert.ToBoolean(dr("IsDefault"))
            Desc = Convert.ToString(dr("Desc"))
            LastModifiedDate = Convert.ToDateTime(dr("LastModifiedDate"))
            GroupId = Convert.ToString(dr("GroupId"))
            list.Add(New CustomReportData(ID, reportType, reportName, Filename, isDefault, Desc, LastModifiedDate, GroupId))
        Next

        Return list
    End Function


#End Region

End Class
