' Loads several database tables into arrays the caller passes ByRef, one public Sub per table, and
' each call opens its own connection from PubConnString and runs a single SELECT. Every Sub
' follows the same pattern: counter n starts at -1, the array grows by one element per row read,
' and a row with any NULL column becomes a default-filled element instead of being skipped. Array
' positions therefore follow each query's ORDER BY exactly, and code that indexes these arrays
' depends on that order. Option Strict Off lets each Object from GetValue be converted implicitly
' to the field's type at run time. The Subs share no state besides the connection string, so they
' can be called in any order.
Option Strict Off
Option Explicit On
Module MdlGetAllData
    '获取印件规格
    Public Sub GetProYjGuige(ByRef YjGuige() As LstProYjGuiGe, ByVal kindStr As String)
        ' n is the index of the last element filled, so -1 means none. If the query returns no
        ' rows, ReDim never runs and the caller's array is returned exactly as it was passed in.
        Dim n As Integer = -1
        Using BuDingCn As New SqlClient.SqlConnection(PubConnString)
        BuDingCn.Open()
        ' Columns are read back by position (0 to 5), so their order here must match the GetValue
        ' indexes below.
        Dim sqlstr As String = "SELECT YinJianVerName,YinJianSizeX,YinJianSizeY,ZhiDuVersion,YinJianVersion,YinZhangVersion" _
            & " FROM YinJian_Version WHERE VerApply LIKE @kindStr ORDER BY NameID,YinJianVerName"
        Dim sqlCms As New SqlClient.SqlCommand(sqlstr, BuDingCn)
        ' The value is wrapped in % on both sides, so VerApply only has to contain kindStr. For
        ' example, kindStr "A" matches "A,B" and "BA". An empty kindStr becomes "%%", which
        ' matches every non-NULL VerApply. Rows whose VerApply is NULL never match LIKE. Any % or
        ' _ inside kindStr acts as a wildcard, because it is passed through unchanged.
        sqlCms.Parameters.AddWithValue("@kindStr", "%" & kindStr & "%")
        ' SingleResult tells the provider that only the first result set is expected, which fits
        ' the single SELECT.
        Dim drs As SqlClient.SqlDataReader = sqlCms.ExecuteReader(CommandBehavior.SingleResult)
        Do While drs.Read
            n = n + 1
            ' Each row grows the array by exactly one slot and copies the existing elements into
            ' it. After the third row, for example, n is 2 and the bounds are 0 To 2.
            ReDim Preserve YjGuige(0 To n)
            ' A row missing any of its columns is still kept, filled with empty and zero values, so
            ' element n stays aligned with the nth row of the ORDER BY.
            If HasNull(drs) Then
                YjGuige(n).YJGGName = ""
                YjGuige(n).YJa = 0
                YjGuige(n).YJb = 0
                YjGuige(n).YJZhiDu = 0
                YjGuige(n).YJguige = 0
                YjGuige(n).YZguige = 0
            Else
                YjGuige(n).YJGGName = drs.GetValue(0)
                YjGuige(n).YJa = drs.GetValue(1)
                YjGuige(n).YJb = drs.GetValue(2)
                YjGuige(n).YJZhiDu = drs.GetValue(3)
                YjGuige(n).YJguige = drs.GetValue(4)
                YjGuige(n).YZguige = drs.GetValue(5)
            End If
        Loop
        ' If Read or an implicit conversion throws partway through, End Using still disposes the
        ' connection. The caller's array then holds only the rows filled before the failure.
        drs.Close()
        BuDingCn.Close()
        End Using
    End Sub
    '获取制度数据
    Public Sub GetProZhiDuData(ByRef ZhiDuData() As LstProZhiDuData)
        ' Same pattern as GetProYjGuige, with no filter, ordered by Sys_RecordNo.
        Dim n As Integer = -1
        Using BuDingCn As New SqlClient.SqlConnection(PubConnString)
        BuDingCn.Open()
        Dim sqlstr As String = "SELECT zhiduX,zhiduY,zhiduName FROM zzhiduSet ORDER BY Sys_RecordNo"
        Dim sqlCms As New SqlClient.SqlCommand(sqlstr, BuDingCn)
        Dim drs As SqlClient.SqlDataReader = sqlCms.ExecuteReader(CommandBehavior.SingleResult)
        Do While drs.Read
            n = n + 1
            ReDim Preserve ZhiDuData(0 To n)
            ' Three explicit checks give the same result as HasNull here, because the SELECT has
            ' exactly three columns. Adding a column to the SELECT would not extend this check.
            If drs.IsDBNull(0) OrElse drs.IsDBNull(1) OrElse drs.IsDBNull(2) Then
                ZhiDuData(n).ZhiDuX = 0
                ZhiDuData(n).ZhiDuY = 0
                ' Unlike the other loaders, a NULL row gets a fixed non-empty placeholder name
                ' instead of "". Code that tests for an empty name will therefore not detect these
                ' rows.
                ZhiDuData(n).ZhiDuName = "此项不可用"
            Else
                ZhiDuData(n).ZhiDuX = drs.GetValue(0)
                ZhiDuData(n).ZhiDuY = drs.GetValue(1)
                ZhiDuData(n).ZhiDuName = drs.GetValue(2)
            End If
        Loop
        drs.Close()
        BuDingCn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Loads only rows with IsBJUsed=1, sorted by GoodsName, so indexes shift whenever rows are
    ''' flagged or unflagged.
    ''' </summary>
    Public Sub GetProzhiPrice(ByRef zhiPrice() As LstProAllZhiPrice)
        Dim n As Integer = -1
        Using BuDingCn As New SqlClient.SqlConnection(PubConnString)
        BuDingCn.Open()
        Dim sqlstr As String = "SELECT GoodsName,GoodsVersion,GoodsSize,GoodsSizeX,GoodsSizeY,GoodsPriceD,GoodsPriceZ,GoodsWeight" _
            & " FROM GoodsArc_Buy WHERE IsBJUsed=1 ORDER BY GoodsName"
        Dim sqlCms As New SqlClient.SqlCommand(sqlstr, BuDingCn)
        Dim drs As SqlClient.SqlDataReader = sqlCms.ExecuteReader(CommandBehavior.SingleResult)
        Do While drs.Read
            n = n + 1
            ReDim Preserve zhiPrice(0 To n)
            ' Every column is checked. If any is null, the whole entry is
            ' zeroed, including price and weight.
            If HasNull(drs) Then
                zhiPrice(n).ZhiName = ""
                zhiPrice(n).ZhiGuige = 0
                zhiPrice(n).ZhiSize = 0
                zhiPrice(n).ZhiX = 0
                zhiPrice(n).ZhiY = 0
                zhiPrice(n).ZhiPriceD = 0
                zhiPrice(n).ZhiPriceZ = 0
                zhiPrice(n).ZhiWeight = 0
            Else
                ' Column-to-field mapping is positional. GoodsVersion (1) goes to ZhiGuige and
                ' GoodsSize (2) to ZhiSize, so reordering the SELECT would silently move values
                ' between fields.
                zhiPrice(n).ZhiName = drs.GetValue(0)
                zhiPrice(n).ZhiGuige = drs.GetValue(1)
                zhiPrice(n).ZhiSize = drs.GetValue(2)
                zhiPrice(n).ZhiX = drs.GetValue(3)
                zhiPrice(n).ZhiY = drs.GetValue(4)
                zhiPrice(n).ZhiPriceD = drs.GetValue(5)
                zhiPrice(n).ZhiPriceZ = drs.GetValue(6)
                zhiPrice(n).ZhiWeight = drs.GetValue(7)
            End If
        Loop
        drs.Close()
        BuDingCn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Reads the whole YinQian_Process table with no kind filter, ordered by ProcessNo and then
    ''' Sys_RecordNo, so ties in ProcessNo keep insertion order.
    ''' </summary>
    Public Sub GetProYinQianPrice(ByRef YinQianPrice() As LstProYinQianPrice)
        Dim n As Integer = -1
        Using BuDingCn As New SqlClient.SqlConnection(PubConnString)
        BuDingCn.Open()
        Dim sqlstr As String = "SELECT ProcessKind,ProcessName,ProcessPriceMode,ProcessPrice1,ProcessPrice2,ProcessPrice3,ProcessPrice4,ProcessPrice6,ProcessPrice8,ProcessPrice16,ProcessPrice32,ProcessZDSF,ProcessMetering" _
            & " FROM YinQian_Process ORDER BY ProcessNo,Sys_RecordNo"
        Dim sqlCms As New SqlClient.SqlCommand(sqlstr, BuDingCn)
        Dim drs As SqlClient.SqlDataReader = sqlCms.ExecuteReader(CommandBehavior.SingleResult)
        Do While drs.Read
            n = n + 1
            ReDim Preserve YinQianPrice(0 To n)
            If HasNull(drs) Then
                YinQianPrice(n).YqGxName = ""
                YinQianPrice(n).YqName = ""
                YinQianPrice(n).YqKind = 0
                YinQianPrice(n).YqPrice1 = 0
                YinQianPrice(n).YqPrice2 = 0
                YinQianPrice(n).YqPrice3 = 0
                YinQianPrice(n).YqPrice4 = 0
                YinQianPrice(n).YqPrice6 = 0
                YinQianPrice(n).YqPrice8 = 0
                YinQianPrice(n).YqPrice16 = 0
                YinQianPrice(n).YqPrice32 = 0
                YinQianPrice(n).YqZDSF = 0
                YinQianPrice(n).YqMetering = ""
            Else
                YinQianPrice(n).YqGxName = drs.GetValue(0)
                YinQianPrice(n).YqName = drs.GetValue(1)
                ' YqGxName takes ProcessKind (0) and YqKind takes ProcessPriceMode (2). The names
                ' do not follow the column names, so the mapping is by position only.
                YinQianPrice(n).YqKind = drs.GetValue(2)
                YinQianPrice(n).YqPrice1 = drs.GetValue(3)
                YinQianPrice(n).YqPrice2 = drs.GetValue(4)
                YinQianPrice(n).YqPrice3 = drs.GetValue(5)
                YinQianPrice(n).YqPrice4 = drs.GetValue(6)
                YinQianPrice(n).YqPrice6 = drs.GetValue(7)
                YinQianPrice(n).YqPrice8 = drs.GetValue(8)
                YinQianPrice(n).YqPrice16 = drs.GetValue(9)
                YinQianPrice(n).YqPrice32 = drs.GetValue(10)
                YinQianPrice(n).YqZDSF = drs.GetValue(11)
                ' ProcessMetering is read into a string field, and it defaults to "" rather than 0
                ' when the row has a NULL.
                YinQianPrice(n).YqMetering = drs.GetValue(12)
            End If
        Loop
        drs.Close()
        BuDingCn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Reads YinShua_Process in Sys_RecordNo order with no filter. Each element carries five
    ''' quantity/fee tier pairs read from alternating columns.
    ''' </summary>
    Public Sub GetProYinShuaPrice(ByRef YinshuaPrice() As LstProYinShuaPrice)
        Dim n As Integer = -1
        Using BuDingCn As New SqlClient.SqlConnection(PubConnString)
        BuDingCn.Open()
        Dim sqlstr As String = "SELECT ProcessName,ProcessKind,ProcessFangFix,ProcessFangPer,ProcessBaseShu1,ProcessBaseFei1,ProcessBaseShu2,ProcessBaseFei2," _
            & "ProcessBaseShu3,ProcessBaseFei3,ProcessBaseShu4,ProcessBaseFei4,ProcessBaseShu5,ProcessBaseFei5,ProcessPrice,ProcessMetering,ProcessPS" _
            & " FROM YinShua_Process ORDER BY Sys_RecordNo"
        Dim sqlCms As New SqlClient.SqlCommand(sqlstr, BuDingCn)
        Dim drs As SqlClient.SqlDataReader = sqlCms.ExecuteReader(CommandBehavior.SingleResult)
        Do While drs.Read
            n = n + 1
            ReDim Preserve YinshuaPrice(0 To n)
            ' The check covers every column, from the name up to ProcessPS. If any of
            ' them is null, the whole row is zeroed, including tiers 4 and 5, the price and
            ' ProcessPS.
            If HasNull(drs) Then
                YinshuaPrice(n).YsName = ""
                YinshuaPrice(n).YsKind = ""
                YinshuaPrice(n).YsFangFix = 0
                YinshuaPrice(n).YsFangPer = 0
                YinshuaPrice(n).YsBase1 = 0
                YinshuaPrice(n).YsBaseFei1 = 0
                YinshuaPrice(n).YsBase2 = 0
                YinshuaPrice(n).YsBaseFei2 = 0
                YinshuaPrice(n).YsBase3 = 0
                YinshuaPrice(n).YsBaseFei3 = 0
                YinshuaPrice(n).YsBase4 = 0
                YinshuaPrice(n).YsBaseFei4 = 0
                YinshuaPrice(n).YsBase5 = 0
                YinshuaPrice(n).YsBaseFei5 = 0
                YinshuaPrice(n).YsPrice = 0
                YinshuaPrice(n).YsMetering = ""
                YinshuaPrice(n).YsDpS = 0
            Else
                YinshuaPrice(n).YsName = drs.GetValue(0)
                YinshuaPrice(n).YsKind = drs.GetValue(1)
                YinshuaPrice(n).YsFangFix = drs.GetValue(2)
                YinshuaPrice(n).YsFangPer = drs.GetValue(3)
                ' Tiers are read in pairs: the Shu column at an even index goes to YsBaseN and the
                ' Fei column right after it goes to YsBaseFeiN. For tier 1 these are columns 4 and
                ' 5; for tier 5, columns 12 and 13.
                YinshuaPrice(n).YsBase1 = drs.GetValue(4)
                YinshuaPrice(n).YsBaseFei1 = drs.GetValue(5)
                YinshuaPrice(n).YsBase2 = drs.GetValue(6)
                YinshuaPrice(n).YsBaseFei2 = drs.GetValue(7)
                YinshuaPrice(n).YsBase3 = drs.GetValue(8)
                YinshuaPrice(n).YsBaseFei3 = drs.GetValue(9)
                YinshuaPrice(n).YsBase4 = drs.GetValue(10)
                YinshuaPrice(n).YsBaseFei4 = drs.GetValue(11)
                YinshuaPrice(n).YsBase5 = drs.GetValue(12)
                YinshuaPrice(n).YsBaseFei5 = drs.GetValue(13)
                YinshuaPrice(n).YsPrice = drs.GetValue(14)
                YinshuaPrice(n).YsMetering = drs.GetValue(15)
                ' YsDpS is filled from ProcessPS, the last of the 17 selected columns (index 16).
                YinshuaPrice(n).YsDpS = drs.GetValue(16)
            End If
        Loop
        drs.Close()
        BuDingCn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Same column layout and field mapping as GetProYinQianPrice, but read from YinHou_Process and
    ''' filtered by VerApply like GetProYjGuige.
    ''' </summary>
    Public Sub GetProYinHouPrice(ByRef YinHouPrice() As LstProYinHouPrice, ByVal kindStr As String)
        Dim n As Integer = -1
        Using BuDingCn As New SqlClient.SqlConnection(PubConnString)
        BuDingCn.Open()
        Dim sqlstr As String = "SELECT ProcessKind,ProcessName,ProcessPriceMode,ProcessPrice1,ProcessPrice2,ProcessPrice3,ProcessPrice4,ProcessPrice6,ProcessPrice8,ProcessPrice16,ProcessPrice32,ProcessZDSF,ProcessMetering" _
            & " FROM YinHou_Process WHERE VerApply LIKE @kindStr ORDER BY ProcessNo,Sys_RecordNo"
        Dim sqlCms As New SqlClient.SqlCommand(sqlstr, BuDingCn)
        ' Uses the same contains-match as GetProYjGuige: an empty kindStr returns every row whose
        ' VerApply is not NULL.
        sqlCms.Parameters.AddWithValue("@kindStr", "%" & kindStr & "%")
        Dim drs As SqlClient.SqlDataReader = sqlCms.ExecuteReader(CommandBehavior.SingleResult)
        Do While drs.Read
            n = n + 1
            ReDim Preserve YinHouPrice(0 To n)
            If HasNull(drs) Then
                YinHouPrice(n).YinHouGxName = ""
                YinHouPrice(n).YinHouName = ""
                YinHouPrice(n).YinHouKind = 0
                YinHouPrice(n).YinHouPrice1 = 0
                YinHouPrice(n).YinHouPrice2 = 0
                YinHouPrice(n).YinHouPrice3 = 0
                YinHouPrice(n).YinHouPrice4 = 0
                YinHouPrice(n).YinHouPrice6 = 0
                YinHouPrice(n).YinHouPrice8 = 0
                YinHouPrice(n).YinHouPrice16 = 0
                YinHouPrice(n).YinHouPrice32 = 0
                YinHouPrice(n).YinHouZDSF = 0
                YinHouPrice(n).YinHouMetering = ""
            Else
                YinHouPrice(n).YinHouGxName = drs.GetValue(0)
                YinHouPrice(n).YinHouName = drs.GetValue(1)
                ' YinHouKind takes ProcessPriceMode (2), while YinHouGxName takes ProcessKind (0).
                YinHouPrice(n).YinHouKind = drs.GetValue(2)
                YinHouPrice(n).YinHouPrice1 = drs.GetValue(3)
                YinHouPrice(n).YinHouPrice2 = drs.GetValue(4)
                YinHouPrice(n).YinHouPrice3 = drs.GetValue(5)
                YinHouPrice(n).YinHouPrice4 = drs.GetValue(6)
                YinHouPrice(n).YinHouPrice6 = drs.GetValue(7)
                YinHouPrice(n).YinHouPrice8 = drs.GetValue(8)
                YinHouPrice(n).YinHouPrice16 = drs.GetValue(9)
                YinHouPrice(n).YinHouPrice32 = drs.GetValue(10)
                YinHouPrice(n).YinHouZDSF = drs.GetValue(11)
                YinHouPrice(n).YinHouMetering = drs.GetValue(12)
            End If
        Loop
        drs.Close()
        BuDingCn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Loads ZhuangDing_Process filtered by VerApply and ordered only by ProcessNo. Rows that share
    ''' a ProcessNo have no defined relative order, so their array positions may differ between
    ''' calls.
    ''' </summary>
    Public Sub GetProZhuangDingPrice(ByRef ZhuangDingPrice() As LstProZhuangDingPrice, ByVal kindStr As String)
        Dim n As Integer = -1
        Using BuDingCn As New SqlClient.SqlConnection(PubConnString)
        BuDingCn.Open()
        ' There is no ProcessName or ProcessMetering column here. The eleven columns map
        ' one-to-one, in order, onto the eleven fields below.
        Dim sqlstr As String = "SELECT ProcessKind,ProcessPrice1,ProcessPrice2,ProcessPrice3,ProcessPrice4,ProcessPrice6,ProcessPrice8,ProcessPrice16,ProcessPrice32,ProcessMBZD,ProcessZDSF" _
            & " FROM ZhuangDing_Process WHERE VerApply LIKE @kindStr ORDER BY ProcessNo"
        Dim sqlCms As New SqlClient.SqlCommand(sqlstr, BuDingCn)
        sqlCms.Parameters.AddWithValue("@kindStr", "%" & kindStr & "%")
        Dim drs As SqlClient.SqlDataReader = sqlCms.ExecuteReader(CommandBehavior.SingleResult)
        Do While drs.Read
            n = n + 1
            ReDim Preserve ZhuangDingPrice(0 To n)
            ' ZDName takes ProcessKind. A row is defaulted when that column or any other column is
            ' null.
            If HasNull(drs) Then
                ZhuangDingPrice(n).ZDName = ""
                ZhuangDingPrice(n).ZDPrice1 = 0
                ZhuangDingPrice(n).ZDPrice2 = 0
                ZhuangDingPrice(n).ZDPrice3 = 0
                ZhuangDingPrice(n).ZDPrice4 = 0
                ZhuangDingPrice(n).ZDPrice6 = 0
                ZhuangDingPrice(n).ZDPrice8 = 0
                ZhuangDingPrice(n).ZDPrice16 = 0
                ZhuangDingPrice(n).ZDPrice32 = 0
                ZhuangDingPrice(n).ZDPriceFix = 0
                ZhuangDingPrice(n).ZDZDSF = 0
            Else
                ZhuangDingPrice(n).ZDName = drs.GetValue(0)
                ZhuangDingPrice(n).ZDPrice1 = drs.GetValue(1)
                ZhuangDingPrice(n).ZDPrice2 = drs.GetValue(2)
                ZhuangDingPrice(n).ZDPrice3 = drs.GetValue(3)
                ZhuangDingPrice(n).ZDPrice4 = drs.GetValue(4)
                ZhuangDingPrice(n).ZDPrice6 = drs.GetValue(5)
                ZhuangDingPrice(n).ZDPrice8 = drs.GetValue(6)
                ZhuangDingPrice(n).ZDPrice16 = drs.GetValue(7)
                ZhuangDingPrice(n).ZDPrice32 = drs.GetValue(8)
                ' ZDPriceFix is filled from ProcessMBZD (9), and ZDZDSF from ProcessZDSF (10).
                ZhuangDingPrice(n).ZDPriceFix = drs.GetValue(9)
                ZhuangDingPrice(n).ZDZDSF = drs.GetValue(10)
            End If
        Loop
        drs.Close()
        BuDingCn.Close()
        End Using
    End Sub

    ''' <summary>True when any column of the reader's current row is NULL.</summary>
    Private Function HasNull(ByVal drs As SqlClient.SqlDataReader) As Boolean
        ' FieldCount is the number of columns in the SELECT, so the loop covers exactly the
        ' columns each caller reads. It returns at the first NULL. For example, with NULL only in
        ' column 3, columns 0 to 2 pass and the result is True at i = 3.
        For i As Integer = 0 To drs.FieldCount - 1
            If drs.IsDBNull(i) Then Return True
        Next
        ' Reached only when no column is NULL. The caller then reads every column with GetValue,
        ' knowing none is DBNull.
        Return False
    End Function
End Module
