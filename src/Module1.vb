' Holds the program's shared session state and settings as module-level fields, and provides
' routines that empty the document tables. DelAlltableDate calls DelAll once per table, each time
' on a new connection built from PubConnString, then resets the table counters.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Data.Common
Imports System.Security.Cryptography

Module Module1

    Public CurrentUserName As String
    Public CurrentUserRole As String  '用户身份
    Public CurrentPassWord As String
    Public firstLogin As Boolean = True
    Public curDbName As String
    Public pDanweiName As String = ""
    Public pDanweiAddress As String
    Public pDanweiPhone As String
    Public pDanweiFax As String
    Public pDanweiTaxNumber As String
    Public pDanweiBank As String
    Public pDanweiCA As String
    ''' <summary>
    ''' Both routines below open their connections from this string, so it must be set before either
    ''' runs.
    ''' </summary>
    Public PubConnString As String

    Public xPingMu As Integer
    Public yPingMu As Integer


    Public SelfCountMethod As Boolean = True
    Public ListIdtNumberScope As Integer = 30
    Public checkClientCre As Boolean = False

    Public kchxFangshi As Integer = 0
    Public ysJsFangshi As Integer = 0
    Public cliInfoAutoTogd As Boolean = False
    Public allowPYhItem As Boolean = True
    Public managerPaperPP As Boolean = True

    ''' <summary>
    ''' Deletes all rows of the named table by concatenating the name into the statement. A failed
    ''' delete only shows a warning box (style 48), and the caller carries on. Open sits outside the
    ''' Try block, so a connection failure is raised to the caller.
    ''' </summary>
    Public Sub DelAll(ByVal strTable As String)
        Dim strSql As String
        Dim cmd As SqlCommand
        Dim n As Integer
        strSql = "DELETE " & strTable
        '定义并打开数据库
        Dim conn As New SqlConnection(PubConnString)
        conn.Open()
        cmd = New SqlCommand(strSql, conn)
        Try
            n = cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "提示")
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Tables are cleared one at a time with no shared transaction, so a failure on one table
    ''' leaves the earlier deletions in place while the rest still run.
    ''' </summary>
    Public Sub DelAlltableDate()
        DelAll("Idt_SaleCalc")     '删除临时报价单据
        DelAll("Idt_Sheji")
        DelAll("Idt_BuyForm")          '删除采购申请单
        DelAll("Idt_GoodsIn")       '删除到货单
        DelAll("Idt_GoodsInOut")    '删除入库单 
        DelAll("Idt_GoodsLose")
        DelAll("Idt_SaleIndent")    '删除订单
        DelAll("Idt_ProductIn")
        DelAll("Idt_ProductOut")

        DelAll("Pay_Buy")
        DelAll("Pay_Sale")
        DelAll("Pay_Other")

        DelAll("Pay_Cost")
        DelAll("Pay_InCome")
        DelAll("Idt_Wjg_Ys")
        DelAll("Idt_Wjg_Yh")
        DelAll("Idt_YqPutOut")
        DelAll("Idt_GoodsOut")
        DelAll("Idt_SelfGoodsIn")
        DelAll("Idt_PdtQuality")
        DelAll("GoodsPanDian_Buy")
        DelAll("DayReport_Wage")
        DelAll("Machine_Plan")

        '开始清理数据库
        Dim conn As New SqlConnection(PubConnString)
        Dim strSql As String
        Dim cmd As SqlCommand
        conn.Open()
        Try
            ' Sets TableCurrentNumber to 0 in every row of _AllTables; the completion message
            ' appears only if this update succeeds.
            strSql = "UPDATE _AllTables SET TableCurrentNumber=0"
            cmd = New SqlCommand(strSql, conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "提示")
            conn.Close()
            Exit Sub
        End Try
        conn.Close()
        MsgBox("清理完毕！", 48, "提示")

    End Sub


End Module
