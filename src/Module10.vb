' Copies a saved sales cost calculation (the Idt_SaleCalc header with its paper, Yq and Yh detail
' tables) into sales indent records (Idt_SaleIndent and its matching detail tables). ExCalcRec
' works only in memory: it rewrites an indent dataset the caller already holds from one chosen
' calculation row, and it saves nothing. CalcRecDirectXD loads a calculation by its number, builds
' a new indent with a freshly generated number, and adds a balancing cost row when the contract
' sum differs. It then recomputes the header totals and writes all five indent tables in one
' transaction. GetFormRelationData must run before the indent number is built, because it fills
' the module-level prefix that CalcRecDirectXD concatenates.
Imports System.Data.SqlClient
Module Module10
    ''' <summary>
    ''' Shared counter. CalcRecDirectXD overwrites it on each call with GetCurIdtNumber's result
    ''' plus one, so its value survives between calls but is never reused as a starting point.
    ''' </summary>
    Private idtTableNumber As Integer = 0
    ''' <summary>
    ''' Indent number prefix, set only by GetFormRelationData when TableIndentPre is not null.
    ''' Otherwise it keeps whatever it held before, starting as Nothing, which Trim turns into an
    ''' empty string.
    ''' </summary>
    Private idtTablePrdfix As String
    ''' <summary>
    ''' posInt picks the Idt_SaleCalc row in fromIdtDs to copy. toIdtDs must already contain at
    ''' least one Idt_SaleIndent row, because Rows(0) supplies the SelfNumber stamped on every new
    ''' detail row and receives the header fields.
    ''' </summary>
    Public Sub ExCalcRec(ByRef fromIdtDs As System.Data.DataSet, ByRef toIdtDs As System.Data.DataSet, ByVal posInt As Integer)

        Dim i, upAmount As Integer
        Dim tblZhj, curCalcSender, curCalcPaperDtl, curCalcYqDtl, curCalcYhDtl As DataTable
        Dim paperModi, yqModi, yhModi As DataTable

        ' Structure tables, ordered by FieldID, are handed to AddIniRowFromStrDt so each new
        ' detail row gets initial column values before the copied columns overwrite them.
        paperModi = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_PaperDtl ORDER BY FieldID")
        yqModi = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YqDtl ORDER BY FieldID")
        yhModi = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YhDtl ORDER BY FieldID")

        Dim tblCurIndent As DataTable = toIdtDs.Tables("Idt_SaleIndent")
        Dim tblCurIndentPaper As DataTable = toIdtDs.Tables("Idt_SaleIndent_PaperDtl")
        Dim tblCurIndentYq As DataTable = toIdtDs.Tables("Idt_SaleIndent_YqDtl")
        Dim tblCurIndentYh As DataTable = toIdtDs.Tables("Idt_SaleIndent_YhDtl")

        ' Clear removes the existing detail rows outright rather than marking them Deleted, so
        ' only the in-memory detail tables are replaced; the header row is kept and edited in
        ' place.
        tblCurIndentPaper.Clear()
        tblCurIndentYq.Clear()
        tblCurIndentYh.Clear()
        Dim curIndentNumber As String = ""

        tblZhj = fromIdtDs.Tables("Idt_SaleCalc")
        curCalcPaperDtl = fromIdtDs.Tables("Idt_SaleCalc_PaperDtl")
        curCalcYqDtl = fromIdtDs.Tables("Idt_SaleCalc_YqDtl")
        curCalcYhDtl = fromIdtDs.Tables("Idt_SaleCalc_YhDtl")

        '表头部分
        curIndentNumber = tblCurIndent.Rows(0)("SelfNumber")

        ' Header fields are overwritten from the chosen calculation row. A DBNull UsePaperLx is
        ' stored as 0, so the indent never gets a null there.
        With tblCurIndent.Rows(0)
            .Item("CalcNumber") = tblZhj.Rows(posInt).Item("SelfNumber")
            .Item("SalesPerson") = tblZhj.Rows(posInt).Item("SalesPerson")
            .Item("ClientName") = tblZhj.Rows(posInt).Item("ClientName")
            .Item("GoodsName") = tblZhj.Rows(posInt).Item("GoodsName")
            .Item("GoodsVersion") = tblZhj.Rows(posInt).Item("GoodsVersion")
            .Item("GoodsCountry") = tblZhj.Rows(posInt).Item("GoodsCountry")
            .Item("GoodsAmount") = tblZhj.Rows(posInt).Item("GoodsAmount")
            .Item("GoodsMetering") = tblZhj.Rows(posInt).Item("GoodsMetering")
            .Item("GoodsPrice") = tblZhj.Rows(posInt).Item("GoodsPrice")
            .Item("GoodsSum") = tblZhj.Rows(posInt).Item("GoodsSum")

            .Item("GoodsComDate") = tblZhj.Rows(posInt).Item("GoodsComDate")
            .Item("GoodsPakMethod") = tblZhj.Rows(posInt).Item("GoodsPakMethod")
            .Item("GoodsTransMethod") = tblZhj.Rows(posInt).Item("GoodsTransMethod")
            If IsDBNull(tblZhj.Rows(posInt).Item("UsePaperLx")) Then
                .Item("UsePaperLx") = 0
            Else
                .Item("UsePaperLx") = tblZhj.Rows(posInt).Item("UsePaperLx")
            End If

        End With

        ' rowSource and viewSource are not used in this method; the paper loop below reads
        ' curCalcPaperDtl.Rows(i) directly.
        Dim rowSource, rowdes As DataRow
        Dim viewSource As DataView

        '***********************
        '纸张处理部分
        If curCalcPaperDtl.Rows.Count <> 0 Then
            '-----新建行
            For i = 0 To curCalcPaperDtl.Rows.Count - 1

                ' upAmount starts at 0 and is decremented before every new row across all three
                ' loops, giving one continuous run of negative Sys_RecordNo values. For example,
                ' two paper rows get -1 and -2, and the next three Yq rows get -3, -4 and -5.
                ' These values cannot collide with each other inside the dataset.
                upAmount -= 1
                rowSource = curCalcPaperDtl.Rows(i)
                rowdes = tblCurIndentPaper.NewRow
                AddIniRowFromStrDt(rowdes, paperModi)
                ' UnitBillDate and IsSelect replace whatever AddIniRowFromStrDt set, so every
                ' copied row starts unselected and without a bill date.
                rowdes.Item("UnitBillDate") = DBNull.Value
                rowdes.Item("IsSelect") = False

                rowdes.Item("Sys_RecordNo") = upAmount
                rowdes.Item("SelfNumber") = curIndentNumber
                rowdes.Item("GoodsTopID") = curCalcPaperDtl.Rows(i)("GoodsTopID")
                rowdes.Item("UnitName") = curCalcPaperDtl.Rows(i)("UnitName")
                rowdes.Item("UnitVersion") = curCalcPaperDtl.Rows(i)("UnitVersion")

                rowdes.Item("UnitPshu") = curCalcPaperDtl.Rows(i)("UnitPshu")
                rowdes.Item("UnitYZVersion") = curCalcPaperDtl.Rows(i)("UnitYZVersion")

                rowdes.Item("UnitPaperSizeX") = curCalcPaperDtl.Rows(i)("UnitPaperSizeX")
                rowdes.Item("UnitPaperSizeY") = curCalcPaperDtl.Rows(i)("UnitPaperSizeY")
                rowdes.Item("UnitPaperWeight") = curCalcPaperDtl.Rows(i)("UnitPaperWeight")

                rowdes.Item("UnitIniSize") = curCalcPaperDtl.Rows(i)("UnitIniSize")

                rowdes.Item("UnitPaperName") = curCalcPaperDtl.Rows(i)("UnitPaperName")
                rowdes.Item("UnitPaperAmount") = curCalcPaperDtl.Rows(i)("UnitPaperAmount")
                rowdes.Item("UnitPaperFang") = curCalcPaperDtl.Rows(i)("UnitPaperFang")
                rowdes.Item("UnitPaperTotal") = curCalcPaperDtl.Rows(i)("UnitPaperTotal")

                rowdes.Item("UnitPaperDaTotal") = curCalcPaperDtl.Rows(i)("UnitPaperDaTotal")

                rowdes.Item("UnitPaperPriceD") = curCalcPaperDtl.Rows(i)("UnitPaperPriceD")
                rowdes.Item("UnitPaperPrice") = curCalcPaperDtl.Rows(i)("UnitPaperPrice")
                rowdes.Item("UnitPaperZL") = curCalcPaperDtl.Rows(i)("UnitPaperZL")
                rowdes.Item("UnitPaperSum") = curCalcPaperDtl.Rows(i)("UnitPaperSum")

                ' UnitJiTai and UnitZhuanSe are set to empty text rather than copied from the
                ' calculation.
                rowdes.Item("UnitJiTai") = ""
                rowdes.Item("UnitYinSe") = curCalcPaperDtl.Rows(i)("UnitYinSe")
                rowdes.Item("UnitZhuanSe") = ""

                rowdes.Item("UnitYsFangshi") = curCalcPaperDtl.Rows(i)("UnitYsFangshi")
                rowdes.Item("UnitBeizhu") = curCalcPaperDtl.Rows(i)("UnitBeizhu")

                rowdes.Item("UnitMetering") = curCalcPaperDtl.Rows(i)("UnitMetering")

                rowdes.Item("UnitYinshu") = curCalcPaperDtl.Rows(i)("UnitYinshu")

                rowdes.Item("UnitYSZdsf") = curCalcPaperDtl.Rows(i)("UnitYSZdsf")
                rowdes.Item("UnitPSTaoShu") = curCalcPaperDtl.Rows(i)("UnitPSTaoShu")
                rowdes.Item("UnitPSbanShu") = curCalcPaperDtl.Rows(i)("UnitPSbanShu")

                rowdes.Item("UnitSum") = curCalcPaperDtl.Rows(i)("UnitSum")

                tblCurIndentPaper.Rows.Add(rowdes)

            Next
        End If

        '***********************
        '一切费用部分

        Dim rowyqSource As DataRow
        Dim viewYqSource As DataView
        If curCalcYqDtl.Rows.Count <> 0 Then
            ' Yq rows are copied in the order of a DataView sorted by UnitName then UnitItem,
            ' while paper rows keep their source table order.
            viewYqSource = New DataView(curCalcYqDtl)
            viewYqSource.Sort = "UnitName,UnitItem"

            For i = 0 To viewYqSource.Count - 1

                upAmount -= 1
                rowyqSource = tblCurIndentYq.NewRow
                AddIniRowFromStrDt(rowyqSource, yqModi)

                rowyqSource.Item("IsSelect") = False
                rowyqSource.Item("Sys_RecordNo") = upAmount
                rowyqSource.Item("SelfNumber") = curIndentNumber
                rowyqSource.Item("UnitName") = viewYqSource.Item(i).Item("UnitName")
                rowyqSource.Item("UnitYZVersion") = viewYqSource.Item(i).Item("UnitYZVersion")
                rowyqSource.Item("UnitItem") = viewYqSource.Item(i).Item("UnitItem")
                rowyqSource.Item("UnitBeizhu") = viewYqSource.Item(i).Item("UnitBeizhu")
                rowyqSource.Item("UnitAmount") = viewYqSource.Item(i).Item("UnitAmount")
                rowyqSource.Item("UnitPrice") = viewYqSource.Item(i).Item("UnitPrice")

                rowyqSource.Item("UnitMetering") = viewYqSource.Item(i).Item("UnitMetering")
                rowyqSource.Item("UnitSum") = viewYqSource.Item(i).Item("UnitSum")

                tblCurIndentYq.Rows.Add(rowyqSource)

            Next
        End If

        Dim rowYhSource As DataRow
        Dim viewYhSource As DataView
        ' Yh rows follow the same sorted copy as Yq rows, but they also clear UnitBillDate as the
        ' paper rows do.
        If curCalcYhDtl.Rows.Count <> 0 Then
            viewYhSource = New DataView(curCalcYhDtl)
            viewYhSource.Sort = "UnitName,UnitItem"

            For i = 0 To viewYhSource.Count - 1

                upAmount -= 1
                rowYhSource = tblCurIndentYh.NewRow
                AddIniRowFromStrDt(rowYhSource, yhModi)

                rowYhSource.Item("UnitBillDate") = DBNull.Value
                rowYhSource.Item("IsSelect") = False
                rowYhSource.Item("Sys_RecordNo") = upAmount
                rowYhSource.Item("SelfNumber") = curIndentNumber
                rowYhSource.Item("UnitName") = viewYhSource.Item(i).Item("UnitName")
                rowYhSource.Item("UnitYZVersion") = viewYhSource.Item(i).Item("UnitYZVersion")
                rowYhSource.Item("UnitItem") = viewYhSource.Item(i).Item("UnitItem")
                rowYhSource.Item("UnitBeizhu") = viewYhSource.Item(i).Item("UnitBeizhu")
                rowYhSource.Item("UnitAmount") = viewYhSource.Item(i).Item("UnitAmount")
                rowYhSource.Item("UnitPrice") = viewYhSource.Item(i).Item("UnitPrice")

                rowYhSource.Item("UnitMetering") = viewYhSource.Item(i).Item("UnitMetering")
                rowYhSource.Item("UnitSum") = viewYhSource.Item(i).Item("UnitSum")

                tblCurIndentYh.Rows.Add(rowYhSource)

            Next
        End If

    End Sub

    ''' <summary>
    ''' cliInfo is read at indices 0 through 7, so it needs at least eight entries. Returns 1 when
    ''' the transaction commits and 0 for an empty calculation number or a failed save. Exceptions
    ''' raised before the Try block, such as a missing calculation row or a non-numeric htSum at the
    ''' price step, propagate to the caller instead of returning 0.
    ''' </summary>
    Public Function CalcRecDirectXD(ByVal cliInfo() As String, ByVal curSelfNumber As String, _
        ByVal curPerson As String, ByVal htSum As String, ByVal checkPermit As Boolean) As Integer

        Dim prcDataSet As DataSet
        Dim daZhj, daPaperDtl, daYqDtl, daYhDtl As SqlDataAdapter
        Dim tblZhj, tblPaperDtl, tblYqDtl, tblYhDtl As DataTable
        Dim cliConn As SqlConnection
        Dim SelectCalcCmd, SelectPaperCmd, SelectYqCmd, SelectYhCmd As String

        Dim daSaleIndent, daSaleIndent_paperDtl, daSaleIndent_yqDtl, daSaleIndent_yhDtl, daSaleIndent_otherDtl As SqlDataAdapter

        Dim tblStructure_saleIndent As DataTable = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent ORDER BY FieldID")
        Dim tblStructure_saleIndent_paperDtl As DataTable = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_PaperDtl ORDER BY FieldID")
        Dim tblStructure_saleIndent_yqDtl As DataTable = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YqDtl ORDER BY FieldID")
        Dim tblStructure_saleIndent_yhDtl As DataTable = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_YhDtl ORDER BY FieldID")
        Dim tblStructure_saleIndent_otherDtl As DataTable = InstanceReadOnlyDt("SELECT * FROM Stru_Idt_SaleIndent_OtherDtl ORDER BY FieldID")


        Dim upAmount As Long

        ' Returns before any database work, so an empty number never opens a connection.
        If curSelfNumber = "" Then Return 0


        daZhj = New SqlDataAdapter
        daPaperDtl = New SqlDataAdapter
        daYqDtl = New SqlDataAdapter
        daYhDtl = New SqlDataAdapter

        tblZhj = New DataTable
        tblPaperDtl = New DataTable
        tblYqDtl = New DataTable
        tblYhDtl = New DataTable

        cliConn = New SqlConnection(PubConnString)

        cliConn.Open()

        ' All four calculation tables are filtered by the same SelfNumber parameter and filled
        ' over the one connection opened above.
        SelectCalcCmd = "SELECT * FROM Idt_SaleCalc WHERE SelfNumber=@SelfNumber"
        daZhj.SelectCommand = New SqlCommand(SelectCalcCmd, cliConn)
        daZhj.SelectCommand.Parameters.AddWithValue("@SelfNumber", curSelfNumber)
        daZhj.Fill(tblZhj)

        SelectPaperCmd = "SELECT * FROM Idt_SaleCalc_PaperDtl WHERE SelfNumber=@SelfNumber"
        daPaperDtl.SelectCommand = New SqlCommand(SelectPaperCmd, cliConn)
        daPaperDtl.SelectCommand.Parameters.AddWithValue("@SelfNumber", curSelfNumber)
        daPaperDtl.Fill(tblPaperDtl)

        SelectYqCmd = "SELECT * FROM Idt_SaleCalc_YqDtl WHERE SelfNumber=@SelfNumber"
        daYqDtl.SelectCommand = New SqlCommand(SelectYqCmd, cliConn)
        daYqDtl.SelectCommand.Parameters.AddWithValue("@SelfNumber", curSelfNumber)
        daYqDtl.Fill(tblYqDtl)

        SelectYhCmd = "SELECT * FROM Idt_SaleCalc_YhDtl WHERE SelfNumber=@SelfNumber"
        daYhDtl.SelectCommand = New SqlCommand(SelectYhCmd, cliConn)
        daYhDtl.SelectCommand.Parameters.AddWithValue("@SelfNumber", curSelfNumber)
        daYhDtl.Fill(tblYhDtl)


        prcDataSet = New DataSet

        daSaleIndent = New SqlDataAdapter
        daSaleIndent_yqDtl = New SqlDataAdapter
        daSaleIndent_yhDtl = New SqlDataAdapter
        daSaleIndent_paperDtl = New SqlDataAdapter
        daSaleIndent_otherDtl = New SqlDataAdapter

        ' The connection is still open from the reads above, so this check normally does nothing.
        If cliConn.State = ConnectionState.Closed Then cliConn.Open()

        ' Filling with the constant SelfNumber '------' brings in each indent table's column
        ' schema. Rows added afterward are in Added state and become INSERTs when the same
        ' adapters call Update.
        SelectCalcCmd = "SELECT * FROM Idt_SaleIndent WHERE SelfNumber='------'"
        daSaleIndent.SelectCommand = New SqlCommand(SelectCalcCmd, cliConn)
        daSaleIndent.Fill(prcDataSet, "Idt_SaleIndent")

        SelectPaperCmd = "SELECT * FROM Idt_SaleIndent_PaperDtl WHERE SelfNumber='------'"
        daSaleIndent_paperDtl.SelectCommand = New SqlCommand(SelectPaperCmd, cliConn)
        daSaleIndent_paperDtl.Fill(prcDataSet, "Idt_SaleIndent_PaperDtl")

        SelectYqCmd = "SELECT * FROM Idt_SaleIndent_YqDtl WHERE SelfNumber='------'"
        daSaleIndent_yqDtl.SelectCommand = New SqlCommand(SelectYqCmd, cliConn)
        daSaleIndent_yqDtl.Fill(prcDataSet, "Idt_SaleIndent_YqDtl")

        SelectYhCmd = "SELECT * FROM Idt_SaleIndent_YhDtl WHERE SelfNumber='------'"
        daSaleIndent_yhDtl.SelectCommand = New SqlCommand(SelectYhCmd, cliConn)
        daSaleIndent_yhDtl.Fill(prcDataSet, "Idt_SaleIndent_YhDtl")

        SelectYhCmd = "SELECT * FROM Idt_SaleIndent_OtherDtl WHERE SelfNumber='------'"
        daSaleIndent_otherDtl.SelectCommand = New SqlCommand(SelectYhCmd, cliConn)
        daSaleIndent_otherDtl.Fill(prcDataSet, "Idt_SaleIndent_OtherDtl")
        ' Closed here before number generation. It is reopened just before the command builders
        ' run, because the transaction needs an open connection.
        cliConn.Close()

        Dim tblSaleIndent As DataTable = prcDataSet.Tables("Idt_SaleIndent")
        Dim tblSaleIndent_paperDtl As DataTable = prcDataSet.Tables("Idt_SaleIndent_PaperDtl")
        Dim tblSaleIndent_yqDtl As DataTable = prcDataSet.Tables("Idt_SaleIndent_YqDtl")
        Dim tblSaleIndent_yhDtl As DataTable = prcDataSet.Tables("Idt_SaleIndent_YhDtl")
        Dim tblSaleIndent_OtherDtl As DataTable = prcDataSet.Tables("Idt_SaleIndent_OtherDtl")

        ' Must precede building curIndentNumber, since it is what sets idtTablePrdfix.
        Call GetFormRelationData()

        idtTableNumber = GetCurIdtNumber("Idt_SaleIndent")

        idtTableNumber += 1

        ' The number is the trimmed prefix, then the current year, then the month passed through
        ' CompleteString with width 2, then the counter passed through CompleteString with width
        ' 4.
        Dim curIndentNumber As String = Trim(idtTablePrdfix) _
            & MayBeNullToString(Year(Now)) _
            & CompleteString(MayBeNullToString(Month(Now)), 2) _
            & CompleteString(MayBeNullToString(idtTableNumber), 4)

        '-----新建行

        Dim rowdes As DataRow
        ' The new header row is initialised from the structure table first, and only then are its
        ' key and fixed values assigned.
        rowdes = tblSaleIndent.NewRow
        AddIniRowFromStrDt(rowdes, tblStructure_saleIndent)

        rowdes.Item("selfNumber") = curIndentNumber
        rowdes.Item("WritePerson") = curPerson

        rowdes.Item("GoodsSysID") = "印刷品"

        rowdes.Item("BillDate") = Now()

        ' IdtChecked simply mirrors checkPermit.
        If checkPermit = True Then
            rowdes.Item("IdtChecked") = True
        Else
            rowdes.Item("IdtChecked") = False
        End If

        tblSaleIndent.Rows.Add(rowdes)

        ' Rows(0) is the header row just added, given that the '------' fill returned no rows.
        ' tblZhj.Rows(0) requires that the calculation was found.
        With tblSaleIndent.Rows(0)

            .Item("CalcNumber") = tblZhj.Rows(0).Item("SelfNumber")
            .Item("GoodsName") = cliInfo(0)
            .Item("SalesPerson") = cliInfo(1)

            .Item("ClientName") = cliInfo(2)
            .Item("GoodsComDate") = cliInfo(3)

            .Item("GoodsPakMethod") = cliInfo(4)
            .Item("GoodsTransMethod") = cliInfo(5)
            .Item("GoodsFkYaoqiu") = cliInfo(6)
            ' GoodsMemo1 combines cliInfo(4) and cliInfo(7). This is the only place cliInfo(4)
            ' survives, because GoodsPakMethod is overwritten two lines later.
            .Item("GoodsMemo1") = "打包：" & cliInfo(4) & " " & cliInfo(7)

            ' The final GoodsPakMethod comes from the calculation's ZhuangDingFs, replacing the
            ' cliInfo(4) value assigned above.
            .Item("GoodsPakMethod") = tblZhj.Rows(0).Item("ZhuangDingFs")

            .Item("GoodsVersion") = tblZhj.Rows(0).Item("GoodsVersion")
            .Item("GoodsCountry") = tblZhj.Rows(0).Item("GoodsCountry")
            .Item("GoodsAmount") = tblZhj.Rows(0).Item("GoodsAmount")
            .Item("GoodsMetering") = tblZhj.Rows(0).Item("GoodsMetering")
            .Item("GoodsPrice") = tblZhj.Rows(0).Item("GoodsPrice")
            .Item("GoodsSum") = tblZhj.Rows(0).Item("GoodsSum")

            If IsDBNull(tblZhj.Rows(0).Item("UsePaperLx")) Then
                .Item("UsePaperLx") = 0
            Else
                .Item("UsePaperLx") = tblZhj.Rows(0).Item("UsePaperLx")
            End If

        End With

        Dim rowSource As DataRow
        Dim viewSource As DataView

        '***********************
        '纸张处理部分
        If tblPaperDtl.Rows.Count <> 0 Then
            ' Paper Sys_RecordNo values continue from what TableMaxRecord returns for that table.
            ' For example, a returned 40 with three rows yields 41, 42 and 43.
            upAmount = TableMaxRecord("Idt_SaleIndent_PaperDtl", "Sys_RecordNo")

            '-----新建行

            Dim tblSrelzSourceStru, tblSrelzDesStru As DataTable
            ' tblSrelzSourceStru is only another reference to the paper structure table;
            ' tblSrelzDesStru is never assigned.
            tblSrelzSourceStru = tblStructure_saleIndent_paperDtl
            For i As Integer = 0 To tblPaperDtl.Rows.Count - 1

                rowSource = tblPaperDtl.Rows(i)
                rowdes = tblSaleIndent_paperDtl.NewRow
                AddIniRowFromStrDt(rowdes, tblSrelzSourceStru)
                rowdes.Item("UnitBillDate") = DBNull.Value
                rowdes.Item("IsSelect") = False

                rowdes.Item("Sys_RecordNo") = upAmount + 1 + i
                rowdes.Item("SelfNumber") = curIndentNumber
                rowdes.Item("GoodsTopID") = tblPaperDtl.Rows(i)("GoodsTopID")
                rowdes.Item("UnitName") = tblPaperDtl.Rows(i)("UnitName")
                rowdes.Item("UnitVersion") = tblPaperDtl.Rows(i)("UnitVersion")

                rowdes.Item("UnitPshu") = tblPaperDtl.Rows(i)("UnitPshu")
                rowdes.Item("UnitYZVersion") = tblPaperDtl.Rows(i)("UnitYZVersion")

                rowdes.Item("UnitPaperSizeX") = tblPaperDtl.Rows(i)("UnitPaperSizeX")
                rowdes.Item("UnitPaperSizeY") = tblPaperDtl.Rows(i)("UnitPaperSizeY")
                rowdes.Item("UnitPaperWeight") = tblPaperDtl.Rows(i)("UnitPaperWeight")

                rowdes.Item("UnitIniSize") = tblPaperDtl.Rows(i)("UnitIniSize")

                rowdes.Item("UnitPaperName") = tblPaperDtl.Rows(i)("UnitPaperName")
                rowdes.Item("UnitPaperAmount") = tblPaperDtl.Rows(i)("UnitPaperAmount")
                rowdes.Item("UnitPaperFang") = tblPaperDtl.Rows(i)("UnitPaperFang")
                rowdes.Item("UnitPaperTotal") = tblPaperDtl.Rows(i)("UnitPaperTotal")

                rowdes.Item("UnitPaperDaTotal") = tblPaperDtl.Rows(i)("UnitPaperDaTotal")

                rowdes.Item("UnitPaperPriceD") = tblPaperDtl.Rows(i)("UnitPaperPriceD")
                rowdes.Item("UnitPaperPrice") = tblPaperDtl.Rows(i)("UnitPaperPrice")
                rowdes.Item("UnitPaperZL") = tblPaperDtl.Rows(i)("UnitPaperZL")
                rowdes.Item("UnitPaperSum") = tblPaperDtl.Rows(i)("UnitPaperSum")

                rowdes.Item("UnitJiTai") = ""
                rowdes.Item("UnitYinSe") = tblPaperDtl.Rows(i)("UnitYinSe")
                rowdes.Item("UnitZhuanSe") = ""

                rowdes.Item("UnitYsFangshi") = tblPaperDtl.Rows(i)("UnitYsFangshi")
                rowdes.Item("UnitBeizhu") = tblPaperDtl.Rows(i)("UnitBeizhu")

                rowdes.Item("UnitMetering") = tblPaperDtl.Rows(i)("UnitMetering")

                rowdes.Item("UnitYinshu") = tblPaperDtl.Rows(i)("UnitYinshu")

                rowdes.Item("UnitYSZdsf") = tblPaperDtl.Rows(i)("UnitYSZdsf")
                rowdes.Item("UnitPSTaoShu") = tblPaperDtl.Rows(i)("UnitPSTaoShu")
                rowdes.Item("UnitPSbanShu") = tblPaperDtl.Rows(i)("UnitPSbanShu")

                rowdes.Item("UnitSum") = tblPaperDtl.Rows(i)("UnitSum")

                tblSaleIndent_paperDtl.Rows.Add(rowdes)

            Next
        End If

        '***********************
        '一切费用部分

        Dim rowyqSource As DataRow
        Dim viewYqSource As DataView
        If tblYqDtl.Rows.Count <> 0 Then
            ' The Yq and Yh tables each restart numbering from their own TableMaxRecord value, so
            ' the detail tables' Sys_RecordNo sequences are independent.
            upAmount = TableMaxRecord("Idt_SaleIndent_YqDtl", "Sys_RecordNo")

            viewYqSource = New DataView(tblYqDtl)
            viewYqSource.Sort = "UnitName,UnitItem"

            For i As Integer = 0 To viewYqSource.Count - 1
                rowyqSource = tblSaleIndent_yqDtl.NewRow
                AddIniRowFromStrDt(rowyqSource, tblStructure_saleIndent_yqDtl)

                rowyqSource.Item("IsSelect") = False
                rowyqSource.Item("Sys_RecordNo") = upAmount + 1 + i
                rowyqSource.Item("SelfNumber") = curIndentNumber
                rowyqSource.Item("UnitName") = viewYqSource.Item(i).Item("UnitName")
                rowyqSource.Item("UnitYZVersion") = viewYqSource.Item(i).Item("UnitYZVersion")
                rowyqSource.Item("UnitItem") = viewYqSource.Item(i).Item("UnitItem")
                rowyqSource.Item("UnitBeizhu") = viewYqSource.Item(i).Item("UnitBeizhu")
                rowyqSource.Item("UnitAmount") = viewYqSource.Item(i).Item("UnitAmount")
                rowyqSource.Item("UnitPrice") = viewYqSource.Item(i).Item("UnitPrice")

                rowyqSource.Item("UnitMetering") = viewYqSource.Item(i).Item("UnitMetering")
                rowyqSource.Item("UnitSum") = viewYqSource.Item(i).Item("UnitSum")

                tblSaleIndent_yqDtl.Rows.Add(rowyqSource)

            Next
        End If

        Dim rowYhSource As DataRow
        Dim viewYhSource As DataView
        If tblYhDtl.Rows.Count <> 0 Then
            upAmount = TableMaxRecord("Idt_SaleIndent_YhDtl", "Sys_RecordNo")

            viewYhSource = New DataView(tblYhDtl)
            viewYhSource.Sort = "UnitName,UnitItem"

            For i As Integer = 0 To viewYhSource.Count - 1
                rowYhSource = tblSaleIndent_yhDtl.NewRow
                AddIniRowFromStrDt(rowYhSource, tblStructure_saleIndent_yhDtl)

                rowYhSource.Item("UnitBillDate") = DBNull.Value
                rowYhSource.Item("IsSelect") = False
                rowYhSource.Item("Sys_RecordNo") = upAmount + 1 + i
                rowYhSource.Item("SelfNumber") = curIndentNumber
                rowYhSource.Item("UnitName") = viewYhSource.Item(i).Item("UnitName")
                rowYhSource.Item("UnitYZVersion") = viewYhSource.Item(i).Item("UnitYZVersion")
                rowYhSource.Item("UnitItem") = viewYhSource.Item(i).Item("UnitItem")
                rowYhSource.Item("UnitBeizhu") = viewYhSource.Item(i).Item("UnitBeizhu")
                rowYhSource.Item("UnitAmount") = viewYhSource.Item(i).Item("UnitAmount")
                rowYhSource.Item("UnitPrice") = viewYhSource.Item(i).Item("UnitPrice")

                rowYhSource.Item("UnitMetering") = viewYhSource.Item(i).Item("UnitMetering")
                rowYhSource.Item("UnitSum") = viewYhSource.Item(i).Item("UnitSum")

                tblSaleIndent_yhDtl.Rows.Add(rowYhSource)

            Next
        End If
        '---------------------------
        Dim rowSaleIndent_otherDtl As DataRow
        ' A balancing row is added only when htSum is numeric and differs from the calculation's
        ' GoodsSum, and its UnitSum holds the difference. For example, htSum "1050" against 1000
        ' gives 50, "980" gives -20, and "1000" adds no row.
        Dim GoodsSumDbl As Double
        ' GoodsSum still holds the calculation's value here, since it is replaced by htSum only
        ' after this comparison.
        GoodsSumDbl = tblSaleIndent.Rows(0).Item("GoodsSum")
        If IsNumeric(htSum) Then
            If CDbl(htSum) - GoodsSumDbl <> 0 Then
                upAmount = TableMaxRecord("Idt_SaleIndent_OtherDtl", "Sys_RecordNo")
                upAmount = upAmount + 1
                ' Unlike the other detail rows, this row is not initialised through
                ' AddIniRowFromStrDt, so only the five columns set below get values.
                rowSaleIndent_otherDtl = tblSaleIndent_OtherDtl.NewRow

                rowSaleIndent_otherDtl.Item("Sys_RecordNo") = upAmount
                rowSaleIndent_otherDtl.Item("SelfNumber") = curIndentNumber
                rowSaleIndent_otherDtl.Item("UnitItem") = "平衡"
                rowSaleIndent_otherDtl.Item("UnitBeizhu") = ""
                rowSaleIndent_otherDtl.Item("UnitSum") = CDbl(htSum) - GoodsSumDbl
                tblSaleIndent_OtherDtl.Rows.Add(rowSaleIndent_otherDtl)
            End If

        End If

        ' The header sum becomes htSum. Price is htSum divided by GoodsAmount, rounded to three
        ' decimals by CInt of 1000 times the ratio, then divided by 1000. For example, 1000/3
        ' gives CInt(333333.33)=333333, which is 333.333. GoodsAmount must be nonzero.
        tblSaleIndent.Rows(0).Item("GoodsSum") = htSum
        tblSaleIndent.Rows(0).Item("GoodsPrice") = CInt(1000 * CDbl(htSum) / CDbl(tblSaleIndent.Rows(0).Item("GoodsAmount"))) / 1000

        ' Totals are recomputed from the new detail rows with DataTable.Compute. Compute returns
        ' DBNull when no rows match, which MayBeNullToDbl converts.
        tblSaleIndent.Rows(0).Item("GoodsPaperSum") = MayBeNullToDbl(tblSaleIndent_paperDtl.Compute("sum(UnitPaperSum)", ""))
        tblSaleIndent.Rows(0).Item("GoodsYqSum") = MayBeNullToDbl(tblSaleIndent_yqDtl.Compute("sum(UnitSum)", ""))
        ' GoodsYsSum sums UnitSum of the paper rows, while GoodsPaperSum sums their UnitPaperSum.
        tblSaleIndent.Rows(0).Item("GoodsYsSum") = MayBeNullToDbl(tblSaleIndent_paperDtl.Compute("sum(UnitSum)", ""))
        tblSaleIndent.Rows(0).Item("GoodsYhSum") = MayBeNullToDbl(tblSaleIndent_yhDtl.Compute("sum(UnitSum)", ""))
        ' Of the five OtherDtl filters, only the '平衡' one can match a row here, since the
        ' balancing row is the only OtherDtl row this method adds.
        tblSaleIndent.Rows(0).Item("GoodsSaleSum") = MayBeNullToDbl(tblSaleIndent_OtherDtl.Compute("sum(UnitSum)", "UnitItem='业务费'"))
        tblSaleIndent.Rows(0).Item("GoodsTransSum") = MayBeNullToDbl(tblSaleIndent_OtherDtl.Compute("sum(UnitSum)", "UnitItem='运费'"))
        tblSaleIndent.Rows(0).Item("GoodsTaxSum") = MayBeNullToDbl(tblSaleIndent_OtherDtl.Compute("sum(UnitSum)", "UnitItem='税费'"))
        tblSaleIndent.Rows(0).Item("GoodsOtherSum") = MayBeNullToDbl(tblSaleIndent_OtherDtl.Compute("sum(UnitSum)", "UnitItem='其它费'"))
        tblSaleIndent.Rows(0).Item("GoodsBanSum") = MayBeNullToDbl(tblSaleIndent_OtherDtl.Compute("sum(UnitSum)", "UnitItem='平衡'"))

        If cliConn.State = ConnectionState.Closed Then cliConn.Open()
        ' Each SqlCommandBuilder derives INSERT, UPDATE and DELETE commands from its adapter's
        ' SELECT. The commands are fetched explicitly so their Transaction property can be set
        ' below.
        Dim cmd As New SqlCommandBuilder(daSaleIndent)
        daSaleIndent.UpdateCommand = cmd.GetUpdateCommand
        daSaleIndent.DeleteCommand = cmd.GetDeleteCommand
        daSaleIndent.InsertCommand = cmd.GetInsertCommand

        cmd = New SqlCommandBuilder(daSaleIndent_paperDtl)
        daSaleIndent_paperDtl.UpdateCommand = cmd.GetUpdateCommand
        daSaleIndent_paperDtl.DeleteCommand = cmd.GetDeleteCommand
        daSaleIndent_paperDtl.InsertCommand = cmd.GetInsertCommand

        cmd = New SqlCommandBuilder(daSaleIndent_yqDtl)
        daSaleIndent_yqDtl.UpdateCommand = cmd.GetUpdateCommand
        daSaleIndent_yqDtl.DeleteCommand = cmd.GetDeleteCommand
        daSaleIndent_yqDtl.InsertCommand = cmd.GetInsertCommand

        cmd = New SqlCommandBuilder(daSaleIndent_yhDtl)
        daSaleIndent_yhDtl.UpdateCommand = cmd.GetUpdateCommand
        daSaleIndent_yhDtl.DeleteCommand = cmd.GetDeleteCommand
        daSaleIndent_yhDtl.InsertCommand = cmd.GetInsertCommand

        cmd = New SqlCommandBuilder(daSaleIndent_otherDtl)
        daSaleIndent_otherDtl.UpdateCommand = cmd.GetUpdateCommand
        daSaleIndent_otherDtl.DeleteCommand = cmd.GetDeleteCommand
        daSaleIndent_otherDtl.InsertCommand = cmd.GetInsertCommand


        ' SqlClient requires every command run on a connection with a pending transaction to carry
        ' that transaction, so all fifteen generated commands are assigned it.
        Dim Trans As SqlTransaction = cliConn.BeginTransaction

        daSaleIndent.UpdateCommand.Transaction = Trans
        daSaleIndent.DeleteCommand.Transaction = Trans
        daSaleIndent.InsertCommand.Transaction = Trans

        daSaleIndent_paperDtl.UpdateCommand.Transaction = Trans
        daSaleIndent_paperDtl.DeleteCommand.Transaction = Trans
        daSaleIndent_paperDtl.InsertCommand.Transaction = Trans

        daSaleIndent_yqDtl.UpdateCommand.Transaction = Trans
        daSaleIndent_yqDtl.DeleteCommand.Transaction = Trans
        daSaleIndent_yqDtl.InsertCommand.Transaction = Trans

        daSaleIndent_yhDtl.UpdateCommand.Transaction = Trans
        daSaleIndent_yhDtl.DeleteCommand.Transaction = Trans
        daSaleIndent_yhDtl.InsertCommand.Transaction = Trans

        daSaleIndent_otherDtl.UpdateCommand.Transaction = Trans
        daSaleIndent_otherDtl.DeleteCommand.Transaction = Trans
        daSaleIndent_otherDtl.InsertCommand.Transaction = Trans

        Try

            ' All five tables are written inside one transaction, header first. Any exception
            ' rolls back every insert, and the method returns 0 without rethrowing.
            daSaleIndent.Update(prcDataSet, "Idt_SaleIndent")
            daSaleIndent_paperDtl.Update(prcDataSet, "Idt_SaleIndent_PaperDtl")
            daSaleIndent_yqDtl.Update(prcDataSet, "Idt_SaleIndent_YqDtl")
            daSaleIndent_yhDtl.Update(prcDataSet, "Idt_SaleIndent_YhDtl")
            daSaleIndent_otherDtl.Update(prcDataSet, "Idt_SaleIndent_OtherDtl")

            Trans.Commit()
            CalcRecDirectXD = 1

        Catch engx As Exception
            Trans.Rollback()
            CalcRecDirectXD = 0
        Finally
            cliConn.Close()
        End Try

        ' Closing an already closed SqlConnection does nothing, so this call after Finally is
        ' harmless.
        cliConn.Close()

    End Function
    ''' <summary>
    ''' Reads the _AllTables configuration row for Idt_SaleIndent on its own connection. Of the
    ''' selected columns, only ordinal 2, TableIndentPre, is used.
    ''' </summary>
    Private Sub GetFormRelationData()
        Dim cliGetSqlconn As New SqlConnection(PubConnString)
        cliGetSqlconn.Open()

        Dim strSql As String
        Dim sqliteComm As SqlCommand
        Dim sqliteReader As SqlDataReader

        '引出附表
        strSql = "SELECT TableEnName,TableCaption,TableIndentPre,TableCurrentDate,TableCurrentNumber,TableGoodsTableName,TableGoodsPriceField,TableSelfCheck,TableCheckUser" _
                & " FROM _AllTables WHERE TableEnName='Idt_SaleIndent'"
        sqliteComm = New SqlCommand(strSql, cliGetSqlconn)
        sqliteReader = sqliteComm.ExecuteReader(CommandBehavior.SingleResult)
        ' Read is called before HasRows is checked. When no configuration row exists, the prefix
        ' is left unchanged.
        sqliteReader.Read()
        If sqliteReader.HasRows = True Then
            ' A null TableIndentPre also leaves idtTablePrdfix as it was, including any value from
            ' an earlier call.
            If sqliteReader.IsDBNull(2) = False Then idtTablePrdfix = CType(sqliteReader(2), String)
        End If
        sqliteReader.Close()

        cliGetSqlconn.Close()

    End Sub
End Module
