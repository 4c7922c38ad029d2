''' <summary>
''' Members of this module are promoted to the jalriMex namespace, so these structures can be
''' named without the module prefix.
''' </summary>
Module MdlStruDef
#Region "与本地数据库的结构定义"
    ''' <summary>
    ''' 制单价格
    ''' </summary>
    Structure LstProAllZhiPrice
        ''' <summary>
        ''' These are value types: taking an element from a list or array gives a copy, so changing
        ''' its fields leaves the stored entry as it was unless the copy is written back.
        ''' </summary>
        Dim ZhiName As String '品名
        Dim ZhiGuige As Integer '规格
        Dim ZhiSize As Integer
        Dim ZhiX As Double
        Dim ZhiY As Double
        Dim ZhiPriceD As Double
        Dim ZhiPriceZ As Double
        Dim ZhiWeight As Double
    End Structure


    ''' <summary>
    ''' 印后价格
    ''' </summary>
    Structure LstProYinHouPrice
        Dim YinHouGxName As String '工序 
        Dim YinHouName As String  '品名 规格
        Dim YinHouKind As Integer '类型 
        Dim YinHouPrice1 As Double '第一档
        Dim YinHouPrice2 As Double '第二档
        Dim YinHouPrice3 As Double '第三档
        Dim YinHouPrice4 As Double '第四档
        Dim YinHouPrice6 As Double
        Dim YinHouPrice8 As Double
        Dim YinHouPrice16 As Double
        Dim YinHouPrice32 As Double
        Dim YinHouZDSF As Double '装订上浮
        Dim YinHouMetering As String
    End Structure

    ''' <summary>
    ''' 印前价格
    ''' </summary>
    Structure LstProYinQianPrice '印前价格
        Dim YqGxName As String '工序
        Dim YqName As String
        Dim YqKind As Integer
        Dim YqPrice1 As Double
        Dim YqPrice2 As Double
        Dim YqPrice3 As Double
        Dim YqPrice4 As Double
        Dim YqPrice6 As Double
        Dim YqPrice8 As Double
        Dim YqPrice16 As Double
        Dim YqPrice32 As Double
        Dim YqZDSF As Double '装订上浮
        Dim YqMetering As String
    End Structure

    ''' <summary>
    ''' 印刷价格
    ''' </summary>
    Structure LstProYinShuaPrice
        ''' <summary>
        ''' A new instance holds Nothing in its string fields and zero in its numeric ones, so an
        ''' unfilled name is Nothing rather than an empty string.
        ''' </summary>
        Dim YsName As String '设备
        Dim YsKind As String '印刷类型
        Dim YsFangFix As Double '放数
        Dim YsFangPer As Double '放数比率
        Dim YsBase1 As Double '第一档从多少开始
        Dim YsBaseFei1 As Double '第一档
        Dim YsBase2 As Double '第二档
        Dim YsBaseFei2 As Double  '第二档
        Dim YsBase3 As Double '第三档
        Dim YsBaseFei3 As Double  '第三档
        Dim YsBase4 As Double '第四档
        Dim YsBaseFei4 As Double  '第四档
        Dim YsBase5 As Double '第五档
        Dim YsBaseFei5 As Double '第五档
        Dim YsPrice As Double '机器小时费
        Dim YsMetering As String '计算
        Dim YsDpS As Double
    End Structure

    ''' <summary>
    ''' 印钢规格
    ''' </summary>
    Structure LstProYjGuiGe
        Dim YJGGName As String '印钢规格 
        Dim YJa As Double '宽或半径 
        Dim YJb As Double '高或半径 
        ''' <summary>
        ''' Nothing here limits this to 0, 1 or 2; any other integer is stored as given.
        ''' </summary>
        Dim YJZhiDu As Integer '0=不固定,1=纸度固定, 2=印钢固定 
        Dim YJguige As Integer '印出规格 
        Dim YZguige As Integer '纸张规格 
    End Structure

    Structure LstProZhiDuData
        Dim ZhiDuName As String  '纸度名称 
        Dim ZhiDuX As Double '纸度宽 
        Dim ZhiDuY As Double '纸度长
    End Structure

    Structure LstProZhuangDingPrice '装订类型 ZD 
        Dim ZDName As String '装订名称 
        Dim ZDPrice1 As Double '第一档 
        Dim ZDPrice2 As Double '第二档 
        Dim ZDPrice3 As Double '第三档 
        Dim ZDPrice4 As Double '第四档 
        Dim ZDPrice6 As Double
        Dim ZDPrice8 As Double
        Dim ZDPrice16 As Double
        Dim ZDPrice32 As Double
        Dim ZDPriceFix As Double '整本装订费 
        Dim ZDZDSF As Double '装订上浮 
    End Structure
#End Region

End Module
