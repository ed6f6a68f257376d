''' <summary>
''' Result codes are plain integers whose constant names repeat their values, so a value cannot
''' change without renaming the constant and every use. Values must stay unique, or two results
''' become indistinguishable.
''' </summary>
Module ResultCodes
    ''' <summary>
    ''' Public Const members of a Module can be used anywhere in the project without the module
    ''' name. As compile-time constants they can serve as Select Case labels. Any referencing
    ''' assembly copies the number when it is built, so changing a value here also means rebuilding
    ''' that assembly.
    ''' </summary>
    Public Const ResultCode10000 As Integer = 10000
    ''' <summary>
    ''' The notes on this line and the next describe what the user is asked to fix. Most codes carry
    ''' no such note, and the module itself attaches no text to any value.
    ''' </summary>
    Public Const ResultCode10003 As Integer = 10003       '请安装AOL插件. 
    Public Const ResultCode10004 As Integer = 10004       '请将CadCam展开目录加入到计算机的启动路径环境变量中
    Public Const ResultCode10005 As Integer = 10005
    Public Const ResultCode10006 As Integer = 10006
    Public Const ResultCode10007 As Integer = 10007
    Public Const ResultCode10008 As Integer = 10008
    Public Const ResultCode10009 As Integer = 10009

    ''' <summary>
    ''' Within this group only 10100, 10102 and 10106 to 10108 are declared, so the whole group must
    ''' be scanned before a new value is chosen here.
    ''' </summary>
    Public Const ResultCode10100 As Integer = 10100
    Public Const ResultCode10102 As Integer = 10102
    Public Const ResultCode10106 As Integer = 10106
    ''' <summary>
    ''' 10108 is declared before 10107; declaration order has no effect, only the values matter.
    ''' </summary>
    Public Const ResultCode10108 As Integer = 10108
    ''' <summary>
    ''' Adding one to the value on this last line gives 10108, which is already declared above. The
    ''' next free number has to come from the highest value in the group, not the last line.
    ''' </summary>
    Public Const ResultCode10107 As Integer = 10107

    '20001开始的是作用于图档管理的错误代码.
    Public Const ResultCode20001 As Integer = 20001       '图档操作失败
    ''' <summary>
    ''' The 200xx codes run from 20001 to 20016 without a gap, so the next one is 20017. Only 20008,
    ''' 20009 and 20011 to 20013 in this run have no note of their meaning.
    ''' </summary>
    Public Const ResultCode20002 As Integer = 20002       '图档入库失败
    Public Const ResultCode20003 As Integer = 20003       '图档crc校验 错误
    Public Const ResultCode20004 As Integer = 20004       '文档不存在
    Public Const ResultCode20005 As Integer = 20005       '文件操作失败
    Public Const ResultCode20006 As Integer = 20006       '生产制令不可用!
    Public Const ResultCode20007 As Integer = 20007       '工作库不存在!
    Public Const ResultCode20008 As Integer = 20008
    Public Const ResultCode20009 As Integer = 20009
    Public Const ResultCode20010 As Integer = 20010       '存在源文件缺失的Cad图档！是否继续处理？
    Public Const ResultCode20011 As Integer = 20011
    Public Const ResultCode20012 As Integer = 20012
    Public Const ResultCode20013 As Integer = 20013
    Public Const ResultCode20014 As Integer = 20014       'CAXA版本太低 ，不支持47格式！
    Public Const ResultCode20015 As Integer = 20015       '表单文件创建失败!
    Public Const ResultCode20016 As Integer = 20016       '非法对象类型

    ''' <summary>
    ''' Blocks go by hundreds. Some start at xx00 (20300, 20500, 20700) and others at xx01 (20101,
    ''' 20201, 20401); a new code takes the next free number in its block.
    ''' </summary>
    Public Const ResultCode20101 As Integer = 20101
    ''' <summary>
    ''' 20101 to 20112 are continuous, so the next code in this block is 20113.
    ''' </summary>
    Public Const ResultCode20102 As Integer = 20102
    Public Const ResultCode20103 As Integer = 20103
    Public Const ResultCode20104 As Integer = 20104
    Public Const ResultCode20105 As Integer = 20105
    Public Const ResultCode20106 As Integer = 20106
    Public Const ResultCode20107 As Integer = 20107
    Public Const ResultCode20108 As Integer = 20108
    Public Const ResultCode20109 As Integer = 20109
    Public Const ResultCode20110 As Integer = 20110
    Public Const ResultCode20111 As Integer = 20111
    Public Const ResultCode20112 As Integer = 20112

    ''' <summary>
    ''' 20201 to 20210 are continuous, so the next code here is 20211.
    ''' </summary>
    Public Const ResultCode20201 As Integer = 20201
    Public Const ResultCode20202 As Integer = 20202
    Public Const ResultCode20203 As Integer = 20203
    Public Const ResultCode20204 As Integer = 20204
    Public Const ResultCode20205 As Integer = 20205
    Public Const ResultCode20206 As Integer = 20206
    Public Const ResultCode20207 As Integer = 20207
    Public Const ResultCode20208 As Integer = 20208
    Public Const ResultCode20209 As Integer = 20209
    Public Const ResultCode20210 As Integer = 20210

    ''' <summary>
    ''' This block is continuous from 20300 to 20304, so the next code is 20305.
    ''' </summary>
    Public Const ResultCode20300 As Integer = 20300
    Public Const ResultCode20301 As Integer = 20301
    Public Const ResultCode20302 As Integer = 20302
    Public Const ResultCode20303 As Integer = 20303
    Public Const ResultCode20304 As Integer = 20304

    ''' <summary>
    ''' At 22 codes, 20401 to 20422 is the largest block, and the next free value is 20423.
    ''' </summary>
    Public Const ResultCode20401 As Integer = 20401
    Public Const ResultCode20402 As Integer = 20402
    Public Const ResultCode20403 As Integer = 20403
    Public Const ResultCode20404 As Integer = 20404
    Public Const ResultCode20405 As Integer = 20405
    Public Const ResultCode20406 As Integer = 20406
    Public Const ResultCode20407 As Integer = 20407
    Public Const ResultCode20408 As Integer = 20408
    Public Const ResultCode20409 As Integer = 20409
    Public Const ResultCode20410 As Integer = 20410
    Public Const ResultCode20411 As Integer = 20411
    Public Const ResultCode20412 As Integer = 20412
    Public Const ResultCode20413 As Integer = 20413
    Public Const ResultCode20414 As Integer = 20414
    Public Const ResultCode20415 As Integer = 20415
    Public Const ResultCode20416 As Integer = 20416
    Public Const ResultCode20417 As Integer = 20417
    Public Const ResultCode20418 As Integer = 20418
    Public Const ResultCode20419 As Integer = 20419
    Public Const ResultCode20420 As Integer = 20420
    Public Const ResultCode20421 As Integer = 20421
    Public Const ResultCode20422 As Integer = 20422

    ''' <summary>
    ''' 20500 to 20511 hold twelve codes, so the next one is 20512.
    ''' </summary>
    Public Const ResultCode20500 As Integer = 20500
    Public Const ResultCode20501 As Integer = 20501
    Public Const ResultCode20502 As Integer = 20502
    Public Const ResultCode20503 As Integer = 20503
    Public Const ResultCode20504 As Integer = 20504
    Public Const ResultCode20505 As Integer = 20505
    Public Const ResultCode20506 As Integer = 20506
    Public Const ResultCode20507 As Integer = 20507
    Public Const ResultCode20508 As Integer = 20508
    Public Const ResultCode20509 As Integer = 20509
    Public Const ResultCode20510 As Integer = 20510
    Public Const ResultCode20511 As Integer = 20511

    ''' <summary>
    ''' This block also starts at xx01, like 20101, 20201 and 20401. The blocks from 20800 upward
    ''' all start at xx00.
    ''' </summary>
    Public Const ResultCode20601 As Integer = 20601
    Public Const ResultCode20602 As Integer = 20602

    Public Const ResultCode20700 As Integer = 20700
    Public Const ResultCode20701 As Integer = 20701

    Public Const ResultCode20800 As Integer = 20800
    Public Const ResultCode20801 As Integer = 20801

    ''' <summary>
    ''' 20900 to 20909 are ten codes. This block can grow up to 20999, because the next value,
    ''' 21000, is already declared below.
    ''' </summary>
    Public Const ResultCode20900 As Integer = 20900
    Public Const ResultCode20901 As Integer = 20901
    Public Const ResultCode20902 As Integer = 20902
    Public Const ResultCode20903 As Integer = 20903
    Public Const ResultCode20904 As Integer = 20904
    Public Const ResultCode20905 As Integer = 20905
    Public Const ResultCode20906 As Integer = 20906
    Public Const ResultCode20907 As Integer = 20907
    Public Const ResultCode20908 As Integer = 20908
    Public Const ResultCode20909 As Integer = 20909

    ''' <summary>
    ''' Each block holds at most 100 values. A 101st code in the 20900 block would equal 21000 and
    ''' break uniqueness, so a full block needs a new hundred.
    ''' </summary>
    Public Const ResultCode21000 As Integer = 21000
    Public Const ResultCode21001 As Integer = 21001
    Public Const ResultCode21002 As Integer = 21002

    ''' <summary>
    ''' 21102 is the highest value declared, far inside the Integer range. A new block would start
    ''' at 21200.
    ''' </summary>
    Public Const ResultCode21100 As Integer = 21100
    Public Const ResultCode21101 As Integer = 21101
    Public Const ResultCode21102 As Integer = 21102
End Module
