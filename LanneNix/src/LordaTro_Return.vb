''' <summary>
''' Holds the fields of a payment platform response as public properties. The text fields default to
''' an empty string, so unset fields read as empty rather than Nothing. The amount and fee fields
''' are integers in cents and default to 0. sign has no initializer and stays Nothing until it is
''' assigned.
''' </summary>
Public Class LordaTro_Return
#Region "欄位同步請勿修改"
    
    ''返回碼
    Public Property retcode As String = ""
    ''返回信息
    Public Property retmsg As String = ""  
    ''商戶號
    Public Property cusid As String = ""
    ''應用ID
    Public Property appid  As String = "" 
    ''支付平台交易訂單號
    Public Property trxid  As String = ""
    ''渠道交易號
    Public Property chnltrxid  As String = ""
    ''商戶訂單號
    Public Property reqsn  As String = ""
    ''支付結果碼.
    Public Property  trxstatus As String = ""
    ''用戶的賬號(目前採用手機號). 只有使用手機號支付的時候,退款時才會有用返回
    Public Property acct As String = ""
    ''' <summary>
    ''' Like the text fields around it, this starts as an empty string.
    ''' </summary>
    Public Property trxcode As String = ""
    ''交易的完成時間,樣式 yyyyMMddHHmmiss如（ 20121001235900）
    Public Property fintime As String = ""
    ''支付報錯的錯誤信息
    Public Property errmsg  As String = ""
    Public Property andomstr As String = ""
    ''交易金額,單元（分）
    Public Property initamt As Integer = 0
    ''實際交易金額,返回以分為單位.
    Public Property  trxamt As Integer = 0
    ''交易手續費,單元（分）
    Public Property  fee As Integer = 0 
    '產品編號,統一由平台提供
    Public Property cmid As String = ""
    '渠道ID,93000騰訊QPAY,13001微信
    Public Property chnlid As String = ""
    ''用戶ID,金額變動時返回,如果是QPAY 返回的是QQ號,微信則返回openid
    Public Property chnlextendparams As String = ""
    ''加密串,根據以上字段拼裝成字符串 用平台分配的密鑰進行加密
    Public Property sign As String
#End Region

End Class
