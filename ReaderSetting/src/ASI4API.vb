' Drives a reader unit over a serial port with a framed binary protocol. SendPacket frames each
' request as STX, unit address, command, length, payload, ETX, checksum and CR, and RecvPacket
' reads each reply into one shared receive buffer. Higher-level methods build a small payload,
' send it through SendPacket or WriteCommand, wait for the reply and then read fields from that
' buffer at fixed offsets. The port must be opened with Open before any command. Calls block, and
' they share the send and receive buffers and the UID array, so one instance must not serve
' overlapping calls. An optional callback sees each frame written and each received frame whose
' checksum matches.
Imports System.IO.Ports
Imports System.Text
Imports System.Threading

Public Class ASI4API

    ''' <summary>
    ''' Upper bound for one received frame; RecvPacket stores the header, payload and trailer of a
    ''' reply together in this many bytes.
    ''' </summary>
    Private Const RECIEVE_BUFFER_SIZE As Integer = 1024 '受信バッファサイズ
    Private Const SEND_BUFFER_SIZE As Integer = 256     '送信バッファサイズ
    ''' <summary>
    ''' Read timeout in milliseconds that Open applies, and the reply wait used by most
    ''' single-command methods; RecvPacket replaces the port's ReadTimeout with its own argument on
    ''' every call.
    ''' </summary>
    Private Const DEFAULT_TIMEOUT As Integer = 1000     'デフォルトタイムアウト：1000ms

    ''' <summary>
    ''' Unit address written into the second frame byte when a caller passes none; WriteCommand also
    ''' requires replies to carry the same address back.
    ''' </summary>
    Public Const DEFAULT_UNITADDRESS As Integer = 0     ' デフォルトユニットアドレス
    ''' <summary>応答タイムアウトデフォルトタイムアウト：3000ms</summary>
    Public Const RESPONSE_TIMEOUT_DEFAULT As Integer = 3000

#Region "Defines"
    ''' <summary>
    ''' Frame delimiters: RecvPacket discards bytes until STX arrives, and SendPacket closes the
    ''' counted part of a frame with ETX, just before the checksum.
    ''' </summary>
    Public Const STX As Byte = &H2
    Public Const ETX As Byte = &H3

    Public Const ADDR As Byte = 0 '通信アドレス

    ''' <summary>
    ''' Values read from the command byte of a reply: RecvPacket turns NAK into STS_RCV_NAK, and
    ''' Inventory accepts UID data only when the byte is ACK.
    ''' </summary>
    Public Const ACK As Byte = &H30
    Public Const NAK As Byte = &H31

    ''' <summary>
    ''' Reply command codes that WriteCommand skips while it keeps waiting for the real answer; CR
    ''' is not one of them and is instead the last byte of every frame.
    ''' </summary>
    Public Const DTCT As Byte = &H64
    Public Const CR As Byte = &HD
    Public Const NFCR As Byte = &H66
    Public Const INVRD As Byte = &H67
    Public Const I180003M3INV As Byte = &H68

    Private Const CUSTOM1 As Byte = &HF1


#End Region

#Region "Enumeration Declarations"

    ' Enumerates the possible Asi simple status codes
    ''' <summary>
    ''' ASI4API 状況コード
    ''' </summary>
    Public Enum AsiStatus As Integer
        ''' <summary>
        ''' Results share one Integer with payload lengths, so RecvPacket returns a positive byte
        ''' count on success and a negative member on failure, while WriteCommand can also return
        ''' positive members such as STS_DATANUM_ERR or STS_ADRS_ERR.
        ''' </summary>
        STS_OK = 0
        STS_ILLIGAL_OPERATION = -1
        STS_ILLIGAL_PACKET = -2
        STS_PORT_NOTOPEN = -3
        STS_ILLIGAL_RESPONSE = -4
        STS_CANCEL_LOWPOWER = -5
        STS_TIME_OUT = -10
        STS_ERR_EXCEPTION = -11
        STS_SUM_ERR = -12
        STS_RCV_NAK = -13

        '受信パケットエラー
        STS_ILLIGAL_STX = -100
        STS_ILLIGAL_CMD = -101
        STS_ILLIGAL_LEN = -102
        STS_ILLIGAL_ETX = -103
        STS_ILLIGAL_SUM = -104

        STS_TIME_OVR = &H2
        STS_RXBUSY_ERR = &H4

        STS_ERR = &H7
        STS_ERR_DETECT = &H8
        STS_ERR_WRITEBYTES = &H9

        STS_ANT_PROTECTED = &HA

        STS_DATANUM_ERR = &H41
        STS_CMD_ERR = &H44
        STS_MODE_CHNG_ERR = &H46

        STS_MODE_ERR = &H47         'モード異常
        STS_CONTINUE_ERR = &H48     '継続受信エラー（ERR_RXBUSY）

        STS_ADRS_ERR = &H49

        'ICエラー
        STS_IIC_ERR = &H4A          'ICエラー
        STS_IIC_SECT_ERR = &H4B     'ICセクタエラー

        STS_RDM_BLOCKS_ERR = &H4C   '連続読み出し時、要求ブロック数に対して応答が不足


        STS_NO_UID = &H4D           'UIDに対応するタグがいない時


        STS_UID_POS_ERR = &H4E      'Get時に指定位置の不正


        '取得UID数の不正
        STS_UID_NUM_ERR = &H4F

        STS_RESPONSE_TIMEOUT = 256          '応答タイムアウト

    End Enum

    ''' <summary>
    ''' I/Oポートを制御する場合のコード
    ''' </summary>
    Public Enum IOMode As Byte
        ''' <summary>入出力設定</summary>
        SetInOut = 0
        ''' <summary>入出力取得</summary>
        GetInOut = 1
        ''' <summary>入出力設定</summary>
        SetIOValue = 2
        ''' <summary>入出力取得</summary>
        GetIOValue = 3
    End Enum

    ''' <summary>
    ''' Command byte placed in the third frame byte; each trailing comment gives the ASCII character
    ''' the value equals, and GetCommandName uses these codes to label frames.
    ''' </summary>
    Private Enum MainCmd As Byte
        GetControl = &H4F                   ' O
        SetControl = &H4E                   ' N
        Buzzer = &H42                       ' B
        ISO15693 = &H78                     ' x
        ConnectMode = &H70                  ' p
        InvAndPoll = &H71                   ' q
        GetIDM = &H72                       ' r
        FeliCaCMD_1 = &H73                  ' s
        FeliCaCMD_2 = &H74                  ' t
        IOControl = &H75                    ' u
        InventoryInterval = &H6F            ' o
        BaudRate = &H7B                     ' {
        DoorLock = &HF0
        DoorInfo = &HF1

        MultiRwCmd = &H81       'マルチ通信
        FeliCa = &H82           'ＦｅｌｉＣａ
        TypeA = &H83            'タイプA
        TypeB = &H84            'タイプB
    End Enum

    ''' <summary>
    ''' サブコマンド：メインコマンド「GetControl/SetControl」の場合
    ''' </summary>
    Private Enum SubCmdCtl As Byte
        ''' <summary>動作モード</summary>
        status = &H0
        ''' <summary>カレントUIDGet要求（ISO15693）</summary>
        CurrentUID = &H50
        ''' <summary>UID取得（ISO15693）</summary>
        GetUIDs = &H54
        ''' <summary>ROMバージョン取得要求</summary>
        Version = &H90
        ''' <summary>RF送信信号停止（ISO15693）</summary>
        RFPower = &H9E
        ''' <summary>本体情報取得要求</summary>
        ModuleType = &H92
    End Enum

    ''' <summary>
    ''' サブコマンド：メインコマンド「ISO15693」の場合
    ''' </summary>
    Private Enum SubCmd15693 As Byte
        ''' <summary>
        ''' First payload byte of each ISO15693 request built in this class; the rest of the payload
        ''' layout depends on which subcommand is used.
        ''' </summary>
        Inventory = &H1
        Inventory2 = &HF0
        StayQuiet = &H2
        ReadSingleBlock = &H20
        WriteSingleBlock = &H21
        LockBlock = &H22
        ReadMultiBlock = &H23
        WriteAFI = &H27
        LockAFI = &H28
        WriteDSFID = &H29
        LockDSFID = &H2A
        GetSystemInfo = &H2B
        GetMBlockSecSt = &H2C
        WriteBytes = &HA1
    End Enum

    ''' <summary>
    ''' サブコマンド：メインコマンド「FeliCa」の場合
    ''' </summary>
    Public Enum SubCmdFeliCa As Byte
        ''' <summary>Com</summary>
        Command = &H0
        ''' <summary>ReadWithoutEncryption</summary>
        ReadWithoutEnc = &H20
        ''' <summary>WriteWithoutEncryption</summary>
        WriteWithoutEnc = &H21
    End Enum

    ''' <summary>
    ''' タイプＡのサブコマンド
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SubCmdTypeA As Byte
        ''' <summary>
        ''' First payload byte of a TypeA request; TypeA_Read, TypeA_Write and TypeA_Write4 send
        ''' Read, Write and Write4.
        ''' </summary>
        Command = &H0                   '不定
        Read = &H20                     '読み出し
        Write = &H21                    '書き込み
        Write4 = &H22
        Auth = &H23
    End Enum

    ''' <summary>
    ''' マルチ通信のサブコマンド
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SubCmdMultiRwCmd As Byte
        ''' <summary>
        ''' First payload byte of a MultiRwCmd request; Multi_Polling sends MultiPolling.
        ''' </summary>
        MultiPolling = &H1              'マルチポーリング
        InRelease = &H2
        PathThrough = &HF0              'パススルーモード
    End Enum

    ''' <summary>
    ''' Channel numbers for the SelectAntenna methods: SelectAntenna maps Ch1 to Ch4, SelectAntenna2
    ''' maps Ch1 to Ch16, and SelectAntenna20 sends the number unchanged.
    ''' </summary>
    Public Enum AntennaCh As Byte
        Ch1 = 1
        Ch2 = 2
        Ch3 = 3
        Ch4 = 4

        Ch5 = 5
        Ch6 = 6
        Ch7 = 7
        Ch8 = 8

        Ch9 = 9
        Ch10 = 10
        Ch11 = 11
        Ch12 = 12

        Ch13 = 13
        Ch14 = 14
        Ch15 = 15
        Ch16 = 16

        Ch17 = 17
        Ch18 = 18
        Ch19 = 19
        Ch20 = 20
    End Enum


    ''' <summary>
    ''' ASI4000S本体の種類を指定
    ''' </summary>
    Public Enum AsiModel As Short
        ''' <summary>
        ''' GetModuleType reports one of these codes, built from two reply bytes; UNKOWN (0) is what
        ''' remains when the query fails.
        ''' </summary>
        CANTOPEN = -1
        UNKOWN = &H0
        ASI4000 = &H101
        ASI4008 = &H102
        ASI4000X = &H103
        ASI4000S = &H104
        ASI4400 = &H105
        ASI4000R2F = &H106
        ASI4000R2I = &H107
        ASI4020 = &H201
        AMI2000_A1735 = &H301
        AMI2000_A3445 = &H302
        AMI2000_A5070 = &H303
        ASI4300 = &H1101
        AMI2400 = &H401
        AMI2450 = &H402
        NEX5000S = &H3001
    End Enum
#End Region


#Region "Preparation"

    ''' <summary>
    ''' パケットタイプ
    ''' </summary>
    Public Enum PacketType As Byte
        ''' <summary>
        ''' Kind passed to the OnIOPacket callback; this class itself raises only TX_PACKET, from
        ''' SendPacket, and RX_PACKET, from RecvPacket.
        ''' </summary>
        TX_PACKET = 0   'コマンド送信
        RX_PACKET = 1   'コマンド受信
        RX_INVENTORY_PACKET = 2

        RX_ERROR_PACKET = 3
        RX_ERROR_RESPONSE = 4
        ERR_MSG = 5
        RX_SOURCE_PACKET = 6
    End Enum

    ''' <summary>
    ''' アプリケーションに通知するコールバック関数
    ''' </summary>
    ''' <param name="type">パケットタイプ(=packtType)</param>
    ''' <param name="baPacket">コマンドパケット</param>
    ''' <param name="byPacketSize">パケットサイズ</param>
    ''' <param name="status">ステータス</param>
    ''' <param name="pTime">受信時間</param>
    ''' <remarks></remarks>
    Public Delegate Sub IOPacketHandler(ByVal type As PacketType, ByVal baPacket() As Byte, ByVal byPacketSize As Integer, ByVal status As Integer, ByVal pTime As DateTime)

#End Region


#Region "Communication Control"

    'シリアルポート接続
    Private WithEvents m_ComPort As System.IO.Ports.SerialPort


    'データ格納用ストレージ
    Private m_RecvBuff(RECIEVE_BUFFER_SIZE - 1) As Byte
    ''' <summary>
    ''' Scratch frame reused by every SendPacket call; it is overwritten on each send and is the
    ''' array the TX callback receives.
    ''' </summary>
    Private m_SendBuff(SEND_BUFFER_SIZE - 1) As Byte

    'UID格納用ストレージ
    Public Const MAX_UID = 256
    ''' <summary>
    ''' Holds the UIDs parsed by GetUIDs; the array itself goes to the caller, so a later GetUIDs
    ''' call overwrites what an earlier caller holds, and slots past the last count keep older
    ''' values.
    ''' </summary>
    Private m_UIDs(MAX_UID - 1) As Long
    ''' <summary>
    ''' Payload length of the last frame RecvPacket accepted; RecvPacket zeroes it on entry, so
    ''' after a timeout, checksum error or NAK, GetRecvData finds no data.
    ''' </summary>
    Private m_RecvLength As Integer = 0

    ''' <summary>
    ''' Target behind OnIOPacket; Nothing means frames are not reported.
    ''' </summary>
    Private FOnIOPacket As IOPacketHandler = Nothing


#End Region

#Region "Methods"


    ''' <summary>
    ''' Defaults to COM1 at 38400 baud; the port object is only created here, and Open is what opens
    ''' it.
    ''' </summary>
    Public Sub New()
        MyClass.New("COM1")
    End Sub

    Public Sub New(ByVal portName As String, Optional ByVal baudRate As Integer = 38400)
        ' Eight data bits, no parity and one stop bit; the Open overload with arguments replaces
        ' all of these while the port is closed.
        m_ComPort = New System.IO.Ports.SerialPort(portName, baudRate, Parity.None, 8, StopBits.One)
    End Sub

    Public Property OnIOPacket As IOPacketHandler
        Get
            Return FOnIOPacket
        End Get
        Set(ByVal value As IOPacketHandler)
            FOnIOPacket = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the callback synchronously on the calling thread and stamps it with the local time; the
    ''' array passed is the shared send or receive buffer, so a handler that keeps data must copy
    ''' the first byPacketSize bytes before the next command.
    ''' </summary>
    Private Sub CallOnIOPacket(ByVal type As PacketType, ByVal baPacket() As Byte, ByVal byPacketSize As Integer, ByVal status As Integer)
        If OnIOPacket IsNot Nothing Then
            OnIOPacket.Invoke(type, baPacket, byPacketSize, status, Now)

        End If
    End Sub

#Region "        Open/Close"

    ''' <summary>
    ''' コムポートをオープンすると同時に送受信のためのバッファをクリアする
    ''' </summary>
    ''' <param name="strPortName"></param>
    ''' <param name="nBaudRate"></param>
    ''' <param name="nParity"></param>
    ''' <param name="nDataBits"></param>
    ''' <param name="nStpBits"></param>
    ''' <returns>True. 成功</returns>
    ''' <remarks></remarks>
    Public Function Open(ByVal strPortName As String, _
                         Optional ByVal nBaudRate As Integer = 38400, _
                         Optional ByVal nParity As IO.Ports.Parity = Parity.None, _
                         Optional ByVal nDataBits As Integer = 8, _
                         Optional ByVal nStpBits As Integer = 1, _
                         Optional ByVal nFlow As Integer = 0 _
                         ) As Boolean

        ' Any exception, for example from an unknown port name or a port already held elsewhere,
        ' returns False and is otherwise dropped.
        Dim blnRtn As Boolean = False

        Try
            Me.m_ComPort.ReadTimeout = DEFAULT_TIMEOUT

            ' An already open port keeps its current settings: the arguments are ignored and True
            ' is returned, although the read timeout above has still been reset.
            If Me.m_ComPort.IsOpen Then Return True

            Me.m_ComPort.PortName = strPortName
            Me.m_ComPort.BaudRate = nBaudRate
            Me.m_ComPort.Parity = nParity
            Me.m_ComPort.DataBits = nDataBits
            ' The integer is cast to StopBits, so 1 gives One and 2 gives Two; 0 maps to None,
            ' which SerialPort rejects with an exception, so Open returns False.
            Me.m_ComPort.StopBits = CType(nStpBits, IO.Ports.StopBits)
            ' A zero flow value means no handshake with DTR raised; any other value selects
            ' RTS/CTS handshaking and leaves DTR as it was.
            If nFlow = 0 Then
                Me.m_ComPort.DtrEnable = True
                Me.m_ComPort.Handshake = IO.Ports.Handshake.None
            Else
                Me.m_ComPort.Handshake = IO.Ports.Handshake.RequestToSend
            End If

            Me.m_ComPort.Open()
            ' Waiting 20 ms before discarding means bytes that arrive just after opening are
            ' dropped with the buffers, rather than read as the start of the first reply.
            Thread.Sleep(20)
            Me.m_ComPort.DiscardInBuffer()
            Me.m_ComPort.DiscardOutBuffer()

            blnRtn = True

        Catch ex As Exception

        End Try

        Return blnRtn
    End Function


    ''' <summary>
    ''' Opens with the settings from the constructor or from the PortName and BaudRate properties;
    ''' unlike the other overload, it raises DTR and empties both buffers even when the port is
    ''' already open.
    ''' </summary>
    Public Function Open() As Boolean

        Dim blnRtn As Boolean = False

        Try
            Me.m_ComPort.ReadTimeout = DEFAULT_TIMEOUT

            If Not Me.m_ComPort.IsOpen Then

                Me.m_ComPort.Open()

            End If
            Me.m_ComPort.DtrEnable = True
            Thread.Sleep(20)
            Me.m_ComPort.DiscardInBuffer()
            Me.m_ComPort.DiscardOutBuffer()
            blnRtn = True

        Catch ex As Exception

        End Try

        Return blnRtn
    End Function

    ''' <summary>
    ''' Returns False only when SerialPort.Close throws.
    ''' </summary>
    Public Function Close() As Boolean
        Dim blnRtn As Boolean = False

        Try
            Me.m_ComPort.Close()
            blnRtn = True
        Catch ex As Exception

        End Try

        Return blnRtn
    End Function
#End Region

#Region "        ComPort.Write/Read/Clear"

    ''' <summary>
    ''' Writes the first nSize bytes of szBuff and returns nSize, or a negative AsiStatus on timeout
    ''' or other failure, which SendPacket detects with a &lt; 0 test.
    ''' </summary>
    Private Function ComPort_Write(ByVal szBuff() As Byte, ByVal nOfs As Integer, _
                                   ByVal nSize As Integer) As Integer

        Dim nRtn As Integer = AsiStatus.STS_TIME_OUT

        Try
            Me.m_ComPort.Write(szBuff, 0, nSize)
            nRtn = nSize

        Catch ex As TimeoutException
            nRtn = AsiStatus.STS_TIME_OUT

        Catch ex As Exception
            nRtn = AsiStatus.STS_ERR_EXCEPTION

        End Try
        Return nRtn
    End Function

    '受信バッファおよび送信バッファをクリア

    Public Function ComPort_Clear() As Boolean

        ' Drops unread input and unsent output; SerialPort throws when the port is closed, so that
        ' case returns False.
        Try
            Me.m_ComPort.DiscardInBuffer()
            Me.m_ComPort.DiscardOutBuffer()
            Return True

        Catch ex As Exception

        End Try

        Return False
    End Function

    ''' <summary>
    ''' Blocks until exactly nSize bytes are stored from nOfs on, calling SerialPort.Read repeatedly
    ''' because one call may return fewer bytes than asked. Success returns nSize. If no byte
    ''' arrives within ReadTimeout, the result is STS_TIME_OUT, so a partial read also fails and the
    ''' bytes already stored stay in the buffer.
    ''' </summary>
    Private Function ComPort_Read(ByVal szBuff() As Byte, ByVal nOfs As Integer, _
                                  ByVal nSize As Integer) As Integer

        Dim nRtn As Integer = AsiStatus.STS_TIME_OUT
        Dim nCurrentOffset As Integer = nOfs
        Dim nCurrentSize As Integer = nSize
        Dim nReads As Integer

        Try

            Do
                nReads = Me.m_ComPort.Read(szBuff, nCurrentOffset, nCurrentSize)
                nCurrentOffset += nReads
                nCurrentSize -= nReads
                If nCurrentSize > 0 Then nReads = 0 'MCUの未対応対策（ASI4000SでMCUがDSHのもの）。

            Loop While (nCurrentSize > 0)
            nRtn = nSize

        Catch ex As TimeoutException
            nRtn = AsiStatus.STS_TIME_OUT
            ' DoEvents processes queued window messages before the timeout status is returned.
            My.Application.DoEvents()

        Catch ex As Exception
            nRtn = AsiStatus.STS_ERR_EXCEPTION

        End Try

        Return nRtn
    End Function

#End Region

#Region "        Port Properties"

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return Me.m_ComPort.IsOpen
        End Get
    End Property

    ''' <summary>
    ''' SerialPort refuses a new name while the port is open, and that exception is not caught here.
    ''' </summary>
    Public Property PortName As String
        Get
            Return Me.m_ComPort.PortName
        End Get
        Set(ByVal value As String)
            Me.m_ComPort.PortName = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike PortName, the rate may be changed while the port is open, and SerialPort applies it
    ''' at once.
    ''' </summary>
    Public Property BaudRate As Integer
        Get
            Return Me.m_ComPort.BaudRate
        End Get
        Set(ByVal value As Integer)
            Me.m_ComPort.BaudRate = value
        End Set
    End Property
#End Region

#Region "        Send/Recv Packet"

    ''' <summary>
    ''' Frames and writes one request whose checksum is the low byte of the sum of every byte from
    ''' STX through ETX. Example: address 0, command &amp;H42 and payload 64 01 give 02 00 42 02 64
    ''' 01 03, which sum to 174 = &amp;HAE, followed by 0D: nine bytes in all.
    ''' </summary>
    Public Function SendPacket(ByVal bCmd As Byte, ByVal bAddr As Byte, _
                               ByVal nLength As Integer, ByVal szData() As Byte) As Boolean

        Try
            Dim i, nofs As Integer
            Dim sum As Integer = 0

            Buffer.SetByte(m_SendBuff, m_SendBuff.Length - 1, Byte.MaxValue)

            nofs = 0
            m_SendBuff(nofs) = STX : nofs += 1
            m_SendBuff(nofs) = bAddr : nofs += 1
            m_SendBuff(nofs) = bCmd : nofs += 1
            ' CByte throws for lengths over 255, and the Catch turns that into False; WriteCommand
            ' rejects such counts before they get here.
            m_SendBuff(nofs) = CByte(nLength) : nofs += 1
            ' With no payload, szData is never read, so Nothing may be passed.
            If (nLength > 0) Then
                System.Buffer.BlockCopy(szData, 0, m_SendBuff, nofs, nLength)
                nofs += nLength
            End If
            m_SendBuff(nofs) = ETX : nofs += 1
            ' The checksum covers ETX as well as the header and payload, and RecvPacket checks
            ' replies the same way.
            For i = 0 To (nofs - 1) 'Sum Check
                sum += m_SendBuff(i)
            Next
            m_SendBuff(nofs) = CByte(sum And &HFF) : nofs += 1
            m_SendBuff(nofs) = CR : nofs += 1

            If ComPort_Write(m_SendBuff, 0, nofs) < 0 Then Return False
            ' The callback runs only after the write succeeded, and it sees the whole frame
            ' including checksum and CR.
            CallOnIOPacket(PacketType.TX_PACKET, m_SendBuff, nofs, 0)
            Return True

        Catch ex As Exception

        End Try

        Return False

    End Function


    ''' <summary>
    ''' Reads one reply frame into m_RecvBuff and returns its payload length, or a negative
    ''' AsiStatus. It skips bytes until STX, reads unit, command and length, then the payload and a
    ''' three-byte trailer of ETX, checksum and CR, and compares the checksum.
    ''' </summary>
    Public Function RecvPacket(Optional ByVal dwTimeOut As Integer = DEFAULT_TIMEOUT, _
                               Optional ByVal nOptLength As Integer = 0) As Integer


        Try
            Dim nReads As Integer
            Dim nRecvBytes As Integer
            Dim nRecvLength As Integer
            Dim sw As New Stopwatch
            Dim nSum As Integer = 0

            ' The port timeout becomes the caller's wait, so each single ComPort_Read below can
            ' block for up to dwTimeOut on its own.
            Me.m_ComPort.ReadTimeout = dwTimeOut

            Buffer.SetByte(m_RecvBuff, RECIEVE_BUFFER_SIZE - 1, 0)

            Me.m_RecvLength = 0  '長さカウンタクリア

            sw.Start()

            ' Hunts for STX one byte at a time, discarding anything else, until STX arrives or the
            ' elapsed time, rebuilt from the Seconds and Milliseconds parts, reaches dwTimeOut.
            Do
                m_RecvBuff(0) = 0
                If 1 = Me.ComPort_Read(m_RecvBuff, 0, 1) Then

                    If m_RecvBuff(0) = STX Then
                        Exit Do

                    End If

                End If

                ' Sleep(0) gives up the rest of the time slice between single-byte reads.
                Thread.Sleep(0)

            Loop While (sw.Elapsed.Milliseconds + (sw.Elapsed.Seconds * 1000)) < dwTimeOut

            sw.Stop()


            ' Ending the hunt without STX means no frame began in time, and this is reported as a
            ' timeout.
            If (m_RecvBuff(0) <> STX) Then Return AsiStatus.STS_TIME_OUT '不正なパケット
            nRecvBytes = 1
            '受信長を取得する 
            nReads = Me.ComPort_Read(m_RecvBuff, nRecvBytes, 3)  'nReads = bytesToRead = 3の場合のみ次に進む
            If nReads <> 3 Then Return AsiStatus.STS_TIME_OUT  'nReads < 0 ならタイムアウトORエクセプション発生
            nRecvBytes += 3

            ' A caller-supplied length overrides the one-byte length field, so GetUIDs can receive
            ' a payload whose size it computes from the UID count.
            If nOptLength > 0 Then
                nRecvLength = nOptLength
            Else
                nRecvLength = m_RecvBuff(3)
            End If

            If (nRecvLength > 0) Then

                'パケット伝文を受信する
                nReads = Me.ComPort_Read(m_RecvBuff, nRecvBytes, nRecvLength)
                If nReads <> nRecvLength Then Return AsiStatus.STS_TIME_OUT
                nRecvBytes += nRecvLength
            End If

            nReads = Me.ComPort_Read(m_RecvBuff, nRecvBytes, 3)
            If nReads <> 3 Then Return AsiStatus.STS_TIME_OUT   'nReads < 0 ならタイムアウトORエクセプション発生

            ' After the payload, nRecvBytes indexes ETX, so sumIndex is the checksum byte.
            ' Example: length 2 puts the payload at 4 and 5, ETX at 6, the checksum at 7 and CR at
            ' 8; the sum covers indexes 0 to 6, and nine bytes are reported.
            Dim sumIndex = nRecvBytes + 1
            nRecvBytes += 3 '受信サイズの増加

            For i As Integer = 0 To sumIndex - 1
                '-------------------------------
                'サムチェック
                '-------------------------------
                nSum += m_RecvBuff(i)
            Next

            If m_RecvBuff(sumIndex) <> (nSum And &HFF) Then Return AsiStatus.STS_SUM_ERR

            ' The callback fires for every frame whose checksum matches, NAK replies included,
            ' before the NAK test.
            Me.CallOnIOPacket(PacketType.RX_PACKET, Me.m_RecvBuff, nRecvBytes, 0)
            ' A NAK returns STS_RCV_NAK (-13) and leaves m_RecvLength at zero, but the frame stays
            ' in m_RecvBuff.
            If m_RecvBuff(Response_Index.CMD) = NAK Then Return AsiStatus.STS_RCV_NAK

            Me.m_RecvLength = nRecvLength
            Return nRecvLength

        Catch ex As Exception

        End Try

        ' Any exception returns 0, the same value as a reply with an empty payload.
        Return 0
    End Function

    ''' <summary>
    ''' 受信されたコマンドパケットのコマンドレベルの状態を示します。
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Response_Index As Integer
        ''' <summary>
        ''' Offsets into m_RecvBuff: index 0 holds STX, then the unit address, command and payload
        ''' size, and the payload starts at 4; parsers add to DATA to reach later fields.
        ''' </summary>
        UNIT = 1 'ユニットアドレス
        CMD = 2 'コマンド
        SIZE = 3 'データサイズ
        DATA = 4 'データ領域

    End Enum


#End Region

#Region "        WriteCommand"
    ''' <summary>
    ''' コマンドライト
    ''' </summary>
    ''' <param name="cmd">指示コマンド</param>
    ''' <param name="buffer">送信データ配列</param>
    ''' <param name="count">送信データ数</param>
    ''' <param name="readBuffer">応答データ配列</param>
    ''' <param name="syncType">
    ''' [SYNC]応答タイムアウト時間(timeOut)だけ SyncCommand内で回答を待つ (RecvPacket)
    '''　[ASYNC]SyncCommand内では回答待ちしないノンブロッキング
    ''' </param>
    ''' <param name="timeOut">
    ''' 応答タイムアウト時間 default:3秒
    ''' </param>
    ''' <param name="unitAddress">NexUnit要、Ant.Unit番号</param>
    ''' <param name="isResponse">応答待ち有無</param>
    ''' <returns></returns>
    ''' <remarks>正常応答：0 異常応答：取扱説明書参考</remarks>
    Public Function WriteCommand(ByVal cmd As Byte, ByVal buffer() As Byte, ByVal count As Integer,
                                 ByRef readBuffer() As Byte,
                                 Optional ByVal syncType As SyncType = SyncType.SYNC,
                                 Optional ByVal timeOut As Integer = RESPONSE_TIMEOUT_DEFAULT,
                                 Optional unitAddress As Integer = DEFAULT_UNITADDRESS,
                                 Optional ByVal isResponse As Boolean = True,
                                 Optional ByVal nOptLength As Integer = 0) As Integer

        ' The length field is one byte, so a payload over 255 bytes is refused before anything is
        ' sent.
        If 255 < count Then
            Return AsiStatus.STS_DATANUM_ERR
        End If

        ' In SYNC mode, stale input is discarded first so RecvPacket does not take an earlier or
        ' unsolicited frame as this reply; ASYNC skips only this step and still waits below when
        ' isResponse is True.
        If syncType = SyncType.SYNC Then
            If Not Me.m_ComPort Is Nothing AndAlso Me.m_ComPort.IsOpen Then
                'RecvPacketで使用するので先に受信バッファをクリアしておく。
                If Me.m_ComPort Is Nothing = False AndAlso Me.m_ComPort.IsOpen Then

                    Me.m_ComPort.DiscardInBuffer()
                End If
            End If
        End If


        'コマンド送信
        If Not Me.SendPacket(cmd, CByte(unitAddress), count, buffer) Then Return AsiStatus.STS_ILLIGAL_OPERATION

        ' Without a response wait, 0 is returned as soon as the frame is written, and m_RecvBuff
        ' still holds the previous reply.
        If Not isResponse Then Return 0

        Dim rtn As Integer
        'アンテナ部からの応答があるまで繰り返し 
        Do
            rtn = RecvPacket(timeOut, nOptLength)

            ' A negative result (timeout, checksum error, NAK) ends the loop and is returned
            ' unchanged.
            If rtn < 0 Then Exit Do
            ' The test is true when the reply command byte equals any of DTCT, NFCR, INVRD or
            ' I180003M3INV; such frames are skipped, and the next frame is awaited.
            If Not (Me.m_RecvBuff(Response_Index.CMD) <> DTCT _
                And Me.m_RecvBuff(Response_Index.CMD) <> NFCR _
                And Me.m_RecvBuff(Response_Index.CMD) <> INVRD _
                And Me.m_RecvBuff(Response_Index.CMD) <> I180003M3INV) _
                Then

                '上記コマンドは無視（リトライ）
                Continue Do


            End If

            '応答がある場合は読み込みバッファに格納
            readBuffer = m_RecvBuff

            ' readBuffer now refers to the shared receive array itself, so its contents change
            ' with the next command; it is assigned before the address check, so it is set even
            ' when STS_ADRS_ERR is returned.
            If Me.m_RecvBuff(Response_Index.UNIT) <> unitAddress Then Return AsiStatus.STS_ADRS_ERR

            Return AsiStatus.STS_OK


        Loop While True '上記コマンド以外が受信されればループを抜ける

        ' Reached only when the loop exits on a negative RecvPacket result.
        Return rtn


    End Function

#End Region

#Region "    UID->Hex変換ツール"
    'UID→16進数文字列変換
    Public Function UID2Hex(ByVal UID As ULong) As String

        Try
            ' Always sixteen uppercase hex digits with leading zeros; for example, 255 becomes
            ' 00000000000000FF.
            Return UID.ToString("X16")
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Public Function UID2Hex(ByVal UID As Long) As String

        Try
            ' A negative Long is formatted as its two's-complement bit pattern, so -1 gives
            ' FFFFFFFFFFFFFFFF.
            Return UID.ToString("X16")
        Catch ex As Exception

        End Try
        Return ""
    End Function

#End Region

#Region "Standard Class"
#Region "    ブザー"
    'ブザー鳴動/停止
    Public Function Buzzer(ByVal nVol As Integer, ByVal nBuzzer As Integer, _
                            Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        ' The payload is the volume byte, then the buzzer byte; CByte throws for values outside 0
        ' to 255, which ends in STS_ERR.
        Try
            Dim btWriteData(1) As Byte '送信データ保存配列
            Dim btReadData(2) As Byte '受信データ保存配列
            Dim btCmdSocket(5) As Byte

            btWriteData(0) = CByte(nVol)       '100
            btWriteData(1) = CByte(nBuzzer)    '1

            '応答待ちに関係なく、送信されたかどうかでファンクションからの戻りは判定する。
            If Not SendPacket(MainCmd.Buzzer, CByte(unitAddress), 2, btWriteData) Then Return AsiStatus.STS_ERR
            ' Any non-negative reply counts as success without its content being examined; send
            ' and receive failures both return STS_ERR (7).
            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            Return AsiStatus.STS_OK
        Catch ex As Exception

        End Try
        Return AsiStatus.STS_ERR
    End Function

#End Region

#Region "    バージョン情報取得"
    ''' <summary>
    ''' Sends GetControl with the Version subcommand and a second byte of 1, then decodes fixed
    ''' slices of the reply as Shift_JIS text: three bytes from index 5 become version, and six
    ''' bytes from index 8 become versionDate.
    ''' </summary>
    Public Function GetVersion(ByRef version As String, ByRef versionDate As String, _
                               Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Try

            Dim btWriteData(1) As Byte
            Dim btReadData(2) As Byte '受信データ保存配列
            Dim btCmdReadData(5) As Byte

            btWriteData(0) = SubCmdCtl.Version
            btWriteData(1) = 1

            If Not SendPacket(MainCmd.GetControl, CByte(unitAddress), 2, btWriteData) Then Return AsiStatus.STS_ERR

            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            ' Expects a payload of at least ten bytes, indexes 4 to 13; the first payload byte at
            ' index 4 is not used.
            Buffer.BlockCopy(m_RecvBuff, 5, btReadData, 0, 3)
            Buffer.BlockCopy(m_RecvBuff, 8, btCmdReadData, 0, 6)

            version = Me.Byte2String(btReadData)
            versionDate = Me.Byte2String(btCmdReadData)

            Return AsiStatus.STS_OK

        Catch ex As Exception
        End Try

        Return AsiStatus.STS_ERR
    End Function

#End Region

#Region "    動作モード取得"


#End Region

#Region "    動作モード設定"

    'インベントリモード(パワーセーブモード）
    'インベントリモード設定
    Public Enum ModeType As Byte

        '常に通常の基本動作状態
        COMMAND = &H0

        '無限にインベントリを送信する
        INVENTORY = &H50

    End Enum

    ''' <summary>
    ''' Sent as the fourth payload byte of SetMode.
    ''' </summary>
    Public Enum ModeFlag As Byte

        NORMAL_POWER = &H0

        LOW_POWER = &H1

        RF_CONTINUE = &H2

    End Enum

    ''' <summary>
    ''' 動作モードを取得する
    ''' </summary>
    ''' <param name="mode">動作モードコード</param>
    ''' <param name="modeFlag">動作の詳細コード</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <item>modeFlag =0 : RFパワーMAX</item>
    ''' <item>modeFlag =1 : RFパワーLOW</item>
    ''' </list>
    ''' </remarks>
    Public Function GetMode(ByRef mode As ModeType, ByRef modeFlag As ModeFlag, _
                            Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer


    End Function


    ''' <summary>
    ''' 動作モードを設定する
    ''' </summary>
    ''' <param name="mode">動作モードコード</param>
    ''' <param name="modeFlag">動作の詳細コード</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <item>modeFlag =0 : RFパワーMAX</item>
    ''' <item>modeFlag =1 : RFパワーLOW</item>
    ''' </list>
    ''' </remarks>
    Public Function SetMode(ByVal mode As ModeType, Optional ByVal modeFlag As ModeFlag = ModeFlag.NORMAL_POWER,
                            Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        ' Seven-byte payload: subcommand 0, mode, a zero byte, modeFlag and three zero bytes; for
        ' example, INVENTORY with LOW_POWER sends 00 50 00 01 00 00 00.
        Dim btCmdBuff(6) As Byte
        Dim len As Integer = 0

        btCmdBuff(len) = SubCmdCtl.status : len += 1 'SubCmd, 
        btCmdBuff(len) = mode : len += 1 'MODE
        btCmdBuff(len) = &H0 : len += 1 'Type
        btCmdBuff(len) = CByte(modeFlag) : len += 1 '詳細は資料を確認
        btCmdBuff(len) = &H0 : len += 1
        btCmdBuff(len) = &H0 : len += 1
        btCmdBuff(len) = &H0 : len += 1

        If Not SendPacket(MainCmd.SetControl, CByte(unitAddress), len, btCmdBuff) Then Return AsiStatus.STS_ERR

        ' Success means only that a frame arrived in time; the reply content is not checked.
        If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

        Return AsiStatus.STS_OK

    End Function


#End Region

#Region "    インベントリー(UIDを取得する)"

    ''' <summary>
    ''' Runs one ISO15693 inventory request and fills uid only from an ACK reply; any other reply
    ''' command gives STS_ERR and leaves uid as it was.
    ''' </summary>
    Public Function Inventory(ByRef uid As ULong, Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Dim btCmdSocket(12) As Byte
        Dim mLen = 0

        Try

            btCmdSocket(mLen) = SubCmd15693.Inventory : mLen += 1 '―'SubCmd
            btCmdSocket(mLen) = &H0 : mLen += 1 '応答のみタグ無し応答が返ってくるフラグ

            If Not SendPacket(MainCmd.ISO15693, CByte(unitAddress), mLen, btCmdSocket) Then Return AsiStatus.STS_ERR
            ' Only 100 ms is allowed for the reply, a tenth of DEFAULT_TIMEOUT.
            If RecvPacket(100) < 0 Then Return AsiStatus.STS_ERR

            If Me.m_RecvBuff(Response_Index.CMD) = ACK Then

                ' The UID bytes at indexes 6 to 13 are assembled least significant first: reply
                ' bytes 08 07 06 05 04 03 02 01 give &H0102030405060708.
                uid = &H0
                uid = uid Or CULng(Me.m_RecvBuff(Response_Index.DATA + 2))
                uid = uid Or (CULng(Me.m_RecvBuff(Response_Index.DATA + 3)) << 8)
                uid = uid Or (CULng(Me.m_RecvBuff(Response_Index.DATA + 4)) << 16)
                uid = uid Or (CULng(Me.m_RecvBuff(Response_Index.DATA + 5)) << 24)
                uid = uid Or (CULng(Me.m_RecvBuff(Response_Index.DATA + 6)) << 32)
                uid = uid Or (CULng(Me.m_RecvBuff(Response_Index.DATA + 7)) << 40)
                uid = uid Or (CULng(Me.m_RecvBuff(Response_Index.DATA + 8)) << 48)
                uid = uid Or (CULng(Me.m_RecvBuff(Response_Index.DATA + 9)) << 56)
                Return AsiStatus.STS_OK

            End If

        Catch ex As Exception

        End Try

        Return AsiStatus.STS_ERR


    End Function

#End Region

#Region "SetRFPower"

    ''' <summary>
    ''' The payload is the RFPower subcommand followed by 1 to switch the field on or 0 to switch it
    ''' off; Multi_Polling calls this with False on unit 0.
    ''' </summary>
    Public Function SetRFPower(powerOn As Boolean, Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Dim btCmdBuff(2) As Byte
        Dim len As Integer = 0

        Try
            btCmdBuff(len) = SubCmdCtl.RFPower : len += 1

            If powerOn Then
                btCmdBuff(len) = &H1 : len += 1

            Else
                btCmdBuff(len) = &H0 : len += 1
            End If

            If Not SendPacket(MainCmd.SetControl, CByte(unitAddress), len, btCmdBuff) Then Return AsiStatus.STS_ERR

            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            Return AsiStatus.STS_OK

        Catch ex As Exception

        End Try

        ' Exceptions give STS_ERR_EXCEPTION here, while send or receive failures give STS_ERR.
        Return AsiStatus.STS_ERR_EXCEPTION
    End Function

#End Region

#Region "    ＩＯ制御"
    '--------------------------------
    'ＩＯ制御
    '--------------------------------
    Public Function IOControl(ByVal mode As IOMode, ByRef value As Byte, Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Try
            ' The payload is the mode byte followed by value; all three SelectAntenna methods send
            ' through here.
            Dim btEmpty() As Byte = {CByte(mode), value}

            If Not Me.ModeCheck(RWFunctionMode.COMMAND) Then Return AsiStatus.STS_ILLIGAL_OPERATION
            If Not SendPacket(MainCmd.IOControl, CByte(unitAddress), btEmpty.Length, btEmpty) Then Return AsiStatus.STS_ERR
            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            Return AsiStatus.STS_OK
        Catch
        End Try

        Return AsiStatus.STS_ERR_EXCEPTION

    End Function
#End Region

#End Region

#Region "ロング系メソッド"

#Region "    Write Single Block"

    ''' <summary>
    ''' Writes four bytes to one ISO15693 block. The payload is the subcommand, block number and
    ''' WriteData(0) to (3), then a flag byte of 0 when uid is 0, or 1 followed by eight UID bytes,
    ''' giving 7 or 15 bytes.
    ''' </summary>
    Public Function WriteSingleBlock(ByVal blockNum As Integer, ByVal WriteData() As Byte, _
                                     Optional ByVal uid As ULong = 0, _
                                     Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer


        Dim btCmdSocket(16) As Byte
        Dim mLen = 0


        Try

            btCmdSocket(mLen) = SubCmd15693.WriteSingleBlock : mLen += 1
            ' CByte throws for block numbers outside 0 to 255, and WriteData shorter than four
            ' bytes throws as well; both end in STS_ERR through the Catch.
            btCmdSocket(mLen) = CByte(blockNum) : mLen += 1
            btCmdSocket(mLen) = WriteData(0) : mLen += 1
            btCmdSocket(mLen) = WriteData(1) : mLen += 1
            btCmdSocket(mLen) = WriteData(2) : mLen += 1
            btCmdSocket(mLen) = WriteData(3) : mLen += 1

            ' UID 出力 
            If uid = 0 Then
                btCmdSocket(mLen) = 0 : mLen += 1
            Else
                btCmdSocket(mLen) = 1 : mLen += 1 '書き込むフラグとデフォルト
                ' uint64_Array puts the UID low byte first, so &H0102030405060708 is sent as 08 07
                ' 06 05 04 03 02 01.
                Buffer.BlockCopy(Me.uint64_Array(uid), 0, btCmdSocket, mLen, 8)
                mLen += 8
            End If

            If Not SendPacket(MainCmd.ISO15693, CByte(unitAddress), mLen, btCmdSocket) Then Return AsiStatus.STS_ERR

            'これら読みとりＯＰはUIDを使用しない場合、アンテナが複数接続されているので
            '必ず応答を待つ必要がある。
            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            Return AsiStatus.STS_OK

        Catch
        End Try

        Return AsiStatus.STS_ERR

    End Function

#End Region

#Region "    Read Single Block"
    ''' <summary>
    ''' The payload is the subcommand, block number and option byte, plus the eight UID bytes when
    ''' optionFlag has UID_DIRECT set; other option bits are sent without a UID.
    ''' </summary>
    Public Function ReadSingleBlock(ByVal blockNum As Byte, ByRef readBuffer As Byte(), _
                                    Optional ByVal uid As ULong = 0, _
                                    Optional ByVal optionFlag As OptionFlag = 0, _
                                    Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Dim btCmdSocket(12) As Byte
        Dim mLen = 0

        Try

            btCmdSocket(mLen) = SubCmd15693.ReadSingleBlock : mLen += 1 'SubCmd
            btCmdSocket(mLen) = blockNum : mLen += 1 'BlockNum
            btCmdSocket(mLen) = CByte(optionFlag) : mLen += 1 'case &H1'UID_DIRECT: case &H2: 'UID_CURRENT: case &H10:ｾｷｭﾘﾃｨｯﾄがある場合とすべて

            '---------------------------------------
            ' UID App Setting
            '---------------------------------------
            If (optionFlag And OptionFlag.UID_DIRECT) = OptionFlag.UID_DIRECT Then
                Buffer.BlockCopy(Me.uint64_Array(uid), 0, btCmdSocket, mLen, 8)
                mLen += 8
            End If


            If Not SendPacket(MainCmd.ISO15693, CByte(unitAddress), mLen, btCmdSocket) Then Return AsiStatus.STS_ERR

            'これら読みとりＯＰはUIDを使用しない場合、アンテナが複数接続されているので
            '必ず応答を待つ必要がある。
            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            ' ReDim with upper bound 4 gives five elements, and only the first four are filled
            ' from reply indexes 5 to 8, which skips the first payload byte at index 4.
            ReDim readBuffer(4)
            Buffer.BlockCopy(Me.m_RecvBuff, 5, readBuffer, 0, 4)
            Return AsiStatus.STS_OK

        Catch
        End Try

        Return AsiStatus.STS_ERR

    End Function

#End Region

#Region "    Read Multi Block"

    ''' <summary>
    ''' Reads count consecutive blocks from blockNum. Without UID_DIRECT, or when byte 6 of
    ''' uint64_Array(uid) (bits 48 to 55 of the UID) is &amp;H04, one ReadMultiBlock request is
    ''' sent. Otherwise, each block is read through ReadSingleBlock and the results are joined at
    ''' four bytes per block.
    ''' </summary>
    Public Function ReadMultiBlock(ByVal blockNum As Byte, ByVal count As Byte, ByRef readBuffer As Byte(), _
                                   Optional ByVal uid As ULong = 0, _
                                   Optional ByVal optionFlag As OptionFlag = 0, _
                                   Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Dim retSingle As Integer = 0
        Dim btCmdSocket(12) As Byte,
            mLen = 0,
            size As Integer,
            off As Integer,
            blnIsUidDirect As Boolean = True

        Try

            btCmdSocket(mLen) = SubCmd15693.ReadMultiBlock : mLen += 1
            btCmdSocket(mLen) = blockNum : mLen += 1 'NUM
            btCmdSocket(mLen) = count : mLen += 1
            btCmdSocket(mLen) = CByte(optionFlag) : mLen += 1 'case &H1'UID_DIRECT: case &H2: 'UID_CURRENT: case &H10:ｾｷｭﾘﾃｨｯﾄがある場合とすべて

            '------------------------------------------------------------
            ' UID App Setting
            '------------------------------------------------------------
            If (optionFlag And OptionFlag.UID_DIRECT) = OptionFlag.UID_DIRECT Then

                Dim data As Byte()
                data = Me.uint64_Array(uid)
                Buffer.BlockCopy(data, 0, btCmdSocket, mLen, 8)
                mLen += 8

                '------------------------------------------------------------
                ' IDM, Maup, FC 確認
                '------------------------------------------------------------
                If data(6) <> &H4 Then blnIsUidDirect = False


            End If

            If blnIsUidDirect Then

                If Not SendPacket(MainCmd.ISO15693, CByte(unitAddress), mLen, btCmdSocket) Then Return AsiStatus.STS_ERR

                'これら読みとりＯＰはUIDを使用しない場合、アンテナが複数接続されているので
                '必ず応答を待つ必要がある。
                If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

                ' The payload size byte minus one is the block data length, copied from index 5;
                ' for example, a size byte of 17 yields 16 bytes, four blocks of four, in an array
                ' with one spare trailing element.
                size = m_RecvBuff(Response_Index.SIZE) - 1
                off = 5
                ReDim readBuffer(size)
                Buffer.BlockCopy(m_RecvBuff, off, readBuffer, 0, size)

            Else

                '------------------------------------------------------------
                ' 蜜柑対応処理
                '------------------------------------------------------------
                ' 以下のような処理を行う
                ' 1. 下位ｺﾏﾝﾄﾞ(0x0201)を指定ブロック数実行する
                ' ※ただし,１ブロック分８つのスロットに応答するまでリトライ
                ' ※しないと、カードが一度にたくさん読まれている場合、応答しない。
                ' 2. 読まれているデータをまとめてから帰す
                ReDim readBuffer(count * 4)

                ' The loop reuses btCmdSocket as the per-block output, and ReadSingleBlock
                ' replaces it with a new array each time. For blockNum 2 and count 3, blocks 2, 3
                ' and 4 land at offsets 0, 4 and 8 of readBuffer, which has count*4+1 elements.
                off = blockNum
                For mLen = 0 To count - 1

                    retSingle = ReadSingleBlock(CByte(mLen + blockNum), btCmdSocket, uid, OptionFlag.UID_DIRECT, unitAddress)
                    ' The first failing block returns its status, and readBuffer then holds the
                    ' blocks read before it.
                    If retSingle <> AsiStatus.STS_OK Then Return retSingle
                    System.Buffer.BlockCopy(btCmdSocket, 0, readBuffer, mLen * 4, 4)

                Next
            End If

            Return AsiStatus.STS_OK

        Catch
        End Try

        Return AsiStatus.STS_ERR
    End Function

#End Region

#Region "メイン関数につけるGetResult"

    ''' <summary>
    ''' Copies the payload of the last accepted reply (m_RecvLength bytes from index 4) into a new
    ''' array of exactly that size and returns the length; with no payload, RecvData is left
    ''' untouched and 0 (STS_OK) is returned.
    ''' </summary>
    Public Function GetRecvData(ByRef RecvData() As Byte) As Integer

        Try
            If m_RecvLength <= 0 Then Return AsiStatus.STS_OK
            ReDim RecvData(m_RecvLength - 1)
            System.Buffer.BlockCopy(m_RecvBuff, 4, RecvData, 0, m_RecvLength)
            Return m_RecvLength

        Catch ex As Exception

        End Try

        Return 0
    End Function

#End Region

#Region "    Write AFI"

    ''' <summary>
    ''' Follows the WriteSingleBlock layout with one value byte in place of four data bytes:
    ''' subcommand, AFIValue, then flag 0, or flag 1 and the UID, giving 3 or 11 bytes.
    ''' </summary>
    Public Function WriteAFI(ByVal AFIValue As Byte, _
                             Optional ByVal uid As ULong = 0, _
                             Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Dim btCmdSocket(16) As Byte
        Dim mLen = 0

        Try

            btCmdSocket(mLen) = SubCmd15693.WriteAFI : mLen += 1
            btCmdSocket(mLen) = AFIValue : mLen += 1

            ' UID 出力
            If uid = 0 Then
                btCmdSocket(mLen) = 0 : mLen += 1
            Else
                btCmdSocket(mLen) = 1 : mLen += 1 '書き込むフラグとデフォルト
                Buffer.BlockCopy(Me.uint64_Array(uid), 0, btCmdSocket, mLen, 8)
                mLen += 8
            End If

            If Not SendPacket(MainCmd.ISO15693, CByte(unitAddress), mLen, btCmdSocket) Then Return AsiStatus.STS_ERR

            'これら読みとりＯＰはUIDを使用しない場合、アンテナが複数接続されているので
            '必ず応答を待つ必要がある。
            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            Return AsiStatus.STS_OK

        Catch
        End Try

        Return AsiStatus.STS_ERR

    End Function

#End Region

#Region "    Write DSFID"

    ''' <summary>
    ''' Identical to WriteAFI except for the subcommand byte.
    ''' </summary>
    Public Function WriteDSFID(ByVal DSFIDValue As Byte, _
                               Optional ByVal uid As ULong = 0, _
                               Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Dim btCmdSocket(16) As Byte
        Dim mLen = 0

        Try

            btCmdSocket(mLen) = SubCmd15693.WriteDSFID : mLen += 1
            btCmdSocket(mLen) = DSFIDValue : mLen += 1

            ' UID 出力 
            If uid = 0 Then
                btCmdSocket(mLen) = 0 : mLen += 1
            Else
                btCmdSocket(mLen) = 1 : mLen += 1 '書き込むフラグとデフォルト
                Buffer.BlockCopy(Me.uint64_Array(uid), 0, btCmdSocket, mLen, 8)
                mLen += 8
            End If

            If Not SendPacket(MainCmd.ISO15693, CByte(unitAddress), mLen, btCmdSocket) Then Return AsiStatus.STS_ERR

            'これら読みとりＯＰはUIDを使用しない場合、アンテナが複数接続されているので
            '必ず応答を待つ必要がある。
            If RecvPacket(DEFAULT_TIMEOUT) < 0 Then Return AsiStatus.STS_ERR

            Return AsiStatus.STS_OK

        Catch
        End Try

        Return AsiStatus.STS_ERR

    End Function

#End Region
#End Region

#Region "Inventory2"

    ''' <summary>
    ''' Sends the Inventory2 subcommand alone, allows up to 8000 ms for the reply, and reads the
    ''' count byte at index 5 (DATA + 1).
    ''' </summary>
    Public Function Inventory2(ByRef uidCount As Byte, Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        Try

            Dim btCmdSocket(1) As Byte

            btCmdSocket(0) = SubCmd15693.Inventory2

            If Not SendPacket(MainCmd.ISO15693, CByte(unitAddress), 1, btCmdSocket) Then Return AsiStatus.STS_ERR
            If RecvPacket(8000) < 0 Then Return AsiStatus.STS_ERR

            uidCount = Me.m_RecvBuff(Response_Index.DATA + 1)
            Return AsiStatus.STS_OK

        Catch

        End Try

        Return AsiStatus.STS_ERR

    End Function

#End Region

#Region "GetUIDs"
    ''' <summary>
    ''' 指定位置のUIDからカード枚数分のUIDを取得する
    ''' </summary>
    ''' <param name="startPos">開始位置(0オリジン)</param>
    ''' <param name="count">取得するUID数（カード枚数)</param>
    ''' <param name="uids">取得したUIDのリスト格納配列</param>
    ''' <param name="unitAddress">アンテナナンバー</param>
    ''' <returns></returns>
    ''' <remarks>取得可能はuidsの空の数までです。（デフォルトで空き数256個)</remarks>
    Public Function GetUIDs(ByVal startPos As Byte, ByVal count As Byte, ByRef uids() As Long, _
                            Optional unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer

        ' The payload is the GetUIDs subcommand, startPos and count; RecvPacket is told to read
        ' count*8+1 payload bytes instead of using the length byte, for example 25 for three UIDs:
        ' one leading byte plus eight per UID.
        Try

            Dim btCmdBuff(2) As Byte

            btCmdBuff(0) = SubCmdCtl.GetUIDs
            btCmdBuff(1) = startPos
            btCmdBuff(2) = count

            If Not SendPacket(MainCmd.GetControl, CByte(unitAddress), 3, btCmdBuff) Then Return AsiStatus.STS_ERR
            If RecvPacket(DEFAULT_TIMEOUT, count * 8 + 1) < 0 Then Return AsiStatus.STS_ERR

            ' UID i starts at index 5 + 8*i and is read by BitConverter in the machine's byte
            ' order; with count 0, no UID is parsed.
            For i As Integer = 0 To count - 1

                Me.m_UIDs(i) = GetUid(Me.m_RecvBuff, i * 8 + Response_Index.DATA + 1)
            Next
            ' uids receives the shared 256-element field, not a copy, and the entries from count
            ' upward keep values from earlier calls.
            uids = Me.m_UIDs
            Return AsiStatus.STS_OK
        Catch
        End Try
        Return AsiStatus.STS_ERR
    End Function
#End Region

#Region "複合コマンドであらたに追加した命令群"

    ''' <summary>
    ''' マルチポーリングを行う。
    ''' </summary>
    ''' <param name="bytSetICType"></param>
    ''' <param name="bytOption"></param>
    ''' <param name="bytICType"></param>
    ''' <param name="bytID"></param>
    ''' <param name="nIDLen"></param>
    ''' <param name="bytItem1"></param>
    ''' <param name="nItem1Len"></param>
    ''' <param name="bytItem2"></param>
    ''' <param name="nItem2Len"></param>
    ''' <param name="usSystemCode"></param>
    ''' <param name="bytTypeBAFI"></param>
    ''' <param name="byt15693AFI"></param>
    ''' <param name="nUnitAddress"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Multi_Polling(ByVal bytSetICType As Byte _
                                 , ByRef bytOption As Byte _
                                 , ByRef bytICType As Byte _
                                 , ByRef bytID() As Byte _
                                 , ByRef nIDLen As Short _
                                 , ByRef bytItem1() As Byte _
                                 , ByRef nItem1Len As Short _
                                 , ByRef bytItem2() As Byte _
                                 , ByRef nItem2Len As Short _
                                 , Optional ByVal usSystemCode As UShort = &HFFFF _
                                 , Optional ByVal bytTypeBAFI As Byte = 0 _
                                 , Optional ByVal byt15693AFI As Byte = 0 _
                                 , Optional ByVal nUnitAddress As Integer = DEFAULT_UNITADDRESS _
                                 , Optional ByVal bStopRF As Boolean = True
                                 ) As Integer

        ' Polls for one card of the requested IC type through the multi command, then unpacks the
        ' reply by card type into the ByRef outputs. bytID, bytItem1 and bytItem2 must already be
        ' allocated and large enough, because data is block-copied into them, and exceptions are
        ' not caught here. A non-zero WriteCommand status returns early with the outputs
        ' untouched.
        Dim nRtn As Integer
        Dim out1(12) As Byte 'ポーリング命令に必要な情報
        Dim data As Byte() = Nothing

        Dim pt As Integer = 0

        out1(pt) = SubCmdMultiRwCmd.MultiPolling : pt += 1
        ' The antenna byte is Ch1 whatever the unit address.
        out1(pt) = AntennaCh.Ch1 : pt += 1

        out1(pt) = bytSetICType : pt += 1                                   '被設定ICタイプ
        ' The system code goes high byte first: the default &HFFFF sends FF FF, and &H12FC would
        ' send 12 FC.
        out1(pt) = ((usSystemCode >> 8) And &HFF) : pt += 1                 'システムコード
        out1(pt) = (usSystemCode And &HFF) : pt += 1
        out1(pt) = bytTypeBAFI : pt += 1                                    'TypeB場合 // AFI
        out1(pt) = byt15693AFI : pt += 1                                    'ISO15693場合 // AFI

        ' data ends up referring to the shared receive buffer, so it must be read before another
        ' command is issued.
        nRtn = Me.WriteCommand(MainCmd.MultiRwCmd, out1, pt, data, SyncType.SYNC, RESPONSE_TIMEOUT_DEFAULT, nUnitAddress)
        If nRtn <> 0 Then
            Return nRtn
        End If

        '　戻りパケットからのデータをとりだす
        pt = Response_Index.DATA + 1 'コマンドのオフセット

        ' pt starts at index 5, so bytOption comes from index 5 and bytICType from index 6, the
        ' byte tested here; each type's fields then start at index 7. Types 3 and 4 have no
        ' TagType member and are matched as literals, and an unlisted type leaves every output
        ' unchanged while 0 is still returned.
        Select Case data(Response_Index.DATA + 2)
            Case TagType.TAG_ISO15693

                bytOption = data(pt) : pt += 1
                bytICType = data(pt) : pt += 1
                nIDLen = 8
                ' ISO15693: eight ID bytes from index 7 and eight item1 bytes from index 15; item2
                ' and its length are not set.
                Buffer.BlockCopy(data, pt, bytID, 0, nIDLen) : pt += nIDLen
                nItem1Len = 8
                Buffer.BlockCopy(data, pt, bytItem1, 0, nItem1Len) : pt += nItem1Len

            Case TagType.TAG_FeliCa

                ' TagType.TAG_FeliCa: two item1 bytes (system code) at indexes 7 and 8, one item2
                ' byte (time slot) at 9, the ID length at 10, and that many ID bytes from 11.
                bytOption = data(pt) : pt += 1
                bytICType = data(pt) : pt += 1
                nItem1Len = 2
                Buffer.BlockCopy(data, pt, bytItem1, 0, nItem1Len) : pt += nItem1Len 'ポーリングのシステムコード
                nItem2Len = 1
                Buffer.BlockCopy(data, pt, bytItem2, 0, nItem2Len) : pt += nItem2Len 'ポーリングのタイムスロット
                nIDLen = data(pt) : pt += 1
                Buffer.BlockCopy(data, pt, bytID, 0, nIDLen)

            Case 3 'ISO14443A

                ' Type A: a fixed 12-byte ID from index 7, then the item1 length at index 19 and
                ' item1 from index 20.
                bytOption = data(pt) : pt += 1
                bytICType = data(pt) : pt += 1
                nIDLen = &HC 'MECS_MAXUID(12)
                Buffer.BlockCopy(data, pt, bytID, 0, nIDLen) : pt += nIDLen
                nItem1Len = data(pt) : pt += 1
                Buffer.BlockCopy(data, pt, bytItem1, 0, nItem1Len)


            Case 4 'ISO14443B

                ' Type B: one item1 byte (AFI) at index 7, then the eight-byte ID from index 8.
                bytOption = data(pt) : pt += 1
                bytICType = data(pt) : pt += 1
                nItem1Len = 1          'TypeBポーリングのＡＦＩ
                Buffer.BlockCopy(data, pt, bytItem1, 0, nItem1Len) : pt += nItem1Len
                nIDLen = &H8  'TypeBのPUPI長
                Buffer.BlockCopy(data, pt, bytID, 0, nIDLen) : pt += nIDLen

        End Select

        'ユーザーがスルーで制御を行うために、この内部で制御が戻った場合、
        'カードは放出せず、スルーから放出を行う。
        If bStopRF Then Me.SetRFPower(False, 0)
        ' When bStopRF is set, the RF-off request above goes to unit address 0 regardless of
        ' nUnitAddress, and its result is ignored; Sleep(0) then yields, and the polling status
        ' nRtn, 0 here, is returned.
        Thread.Sleep(0)

        Return nRtn

    End Function

#End Region

#Region "                        TypeAMulti命令群"

    ''' <summary>
    '''  タイプA
    ''' </summary>
    ''' <param name="bytBlockNo"></param>
    ''' <param name="bytOption"></param>
    ''' <param name="bytData"></param>
    ''' <param name="bytDataLen"></param>
    ''' <param name="nUnitAddress"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TypeA_Read(ByVal bytBlockNo As Byte _
                             , ByVal bytOption As Byte _
                             , ByRef bytData() As Byte _
                             , ByRef bytDataLen As Byte _
                             , Optional ByVal nUnitAddress As Integer = DEFAULT_UNITADDRESS _
                              ) As Integer

        ' The payload is the Read subcommand, bytOption and the block number; the reply carries
        ' the data length at index 5 and the data from index 6, which is copied into the caller's
        ' bytData, so bytData must already be large enough.
        Dim nRtn As Integer
        Dim out1(24) As Byte 'ポーリング命令に必要な情報
        Dim in1() As Byte = Nothing
        Dim pt As Integer = 0

        out1(pt) = SubCmdTypeA.Read : pt += 1
        out1(pt) = bytOption : pt += 1
        out1(pt) = bytBlockNo : pt += 1

        nRtn = Me.WriteCommand(MainCmd.TypeA, out1, pt, in1, SyncType.SYNC, RESPONSE_TIMEOUT_DEFAULT, nUnitAddress)
        ' On a non-zero status, bytData and bytDataLen are left untouched.
        If nRtn <> 0 Then
            Return nRtn
        End If

        bytDataLen = in1(Response_Index.DATA + 1)
        Buffer.BlockCopy(in1, Response_Index.DATA + 2, bytData, 0, bytDataLen)
        Return nRtn

    End Function

    ''' <summary>
    ''' Type-A Write
    ''' </summary>
    ''' <param name="bytBlockNo">書き込み先ブロック番号</param>
    ''' <param name="bytData">書き込みデータ</param>
    ''' <param name="nUnitAddress"></param>
    ''' <returns>正常応答：0 異常応答：取扱説明書参考</returns>
    ''' <remarks></remarks>
    Public Function TypeA_Write(ByVal bytBlockNo As Byte _
                              , ByVal bytData() As Byte _
                              , Optional ByVal nUnitAddress As Integer = DEFAULT_UNITADDRESS _
                              ) As Integer

        ' Sends exactly 16 data bytes after the subcommand and block number, an 18-byte payload;
        ' bytData shorter than 16 makes BlockCopy throw, and that exception is not caught here.
        Dim nDataSize As Byte = 16
        Dim out1(128) As Byte 'ポーリング命令に必要な情報
        Dim in1() As Byte = Nothing
        Dim pt As Integer = 0

        out1(pt) = SubCmdTypeA.Write : pt += 1
        out1(pt) = bytBlockNo : pt += 1

        Buffer.BlockCopy(bytData, 0, out1, pt, nDataSize)
        pt += nDataSize

        Return Me.WriteCommand(MainCmd.TypeA, out1, pt, in1, SyncType.SYNC, RESPONSE_TIMEOUT_DEFAULT, nUnitAddress)


    End Function

    Public Function TypeA_Write4(ByVal bytBlockNo As Byte _
                              , ByVal bytData() As Byte _
                              , Optional ByVal nUnitAddress As Integer = DEFAULT_UNITADDRESS _
                              ) As Integer

        ' Same frame as TypeA_Write with the Write4 subcommand and four data bytes, a six-byte
        ' payload.
        Dim nDataSize As Byte = 4
        Dim out1(128) As Byte 'ポーリング命令に必要な情報
        Dim in1() As Byte = Nothing
        Dim pt As Integer = 0
        If nDataSize <> 4 Then
            Return AsiStatus.STS_DATANUM_ERR
        End If

        out1(pt) = SubCmdTypeA.Write4 : pt += 1
        out1(pt) = bytBlockNo : pt += 1

        Buffer.BlockCopy(bytData, 0, out1, pt, nDataSize)
        pt += nDataSize

        Return Me.WriteCommand(MainCmd.TypeA, out1, pt, in1, SyncType.SYNC, RESPONSE_TIMEOUT_DEFAULT, nUnitAddress)


    End Function


#End Region

#Region "    アンテナ選択"
    Public Sub SelectAntenna(ByVal ch As AntennaCh)

        ' Data starts as &HC masked with &HF8, which is &H8; Ch1 to Ch4 then give &HC, &HE, &HD
        ' and &HF, and any other channel sends &H8. IOControl's status is not passed back to the
        ' caller.
        Dim Data As Byte = &HC
        Data = Data And &HF8

        Select Case ch
            Case AntennaCh.Ch1
                Data = Data Or &H4
            Case AntennaCh.Ch2
                Data = Data Or &H6
            Case AntennaCh.Ch3
                Data = Data Or &H5
            Case AntennaCh.Ch4
                Data = Data Or &H7
        End Select
        Me.IOControl(IOMode.SetIOValue, Data)

    End Sub

    Public Sub SelectAntenna2(ByVal ch As AntennaCh)

        Dim Data As Byte
        ' Starts from &H4 and ORs in a per-channel pattern: Ch1 sends &H4, Ch2 &HC, Ch5 &H5, Ch6
        ' &HD and Ch16 &H1F, while Ch17 to Ch20 have no case and send &H4.
        Data = &H4

        Select Case ch
            Case AntennaCh.Ch1
                Data = Data
            Case AntennaCh.Ch2
                Data = Data Or &H8
            Case AntennaCh.Ch3
                Data = Data Or &H10
            Case AntennaCh.Ch4
                Data = Data Or &H18

            Case AntennaCh.Ch5
                Data = Data Or &H1
            Case AntennaCh.Ch6
                Data = Data Or &H9
            Case AntennaCh.Ch7
                Data = Data Or &H11
            Case AntennaCh.Ch8
                Data = Data Or &H19

            Case AntennaCh.Ch9
                Data = Data Or &H2
            Case AntennaCh.Ch10
                Data = Data Or &HA
            Case AntennaCh.Ch11
                Data = Data Or &H12
            Case AntennaCh.Ch12
                Data = Data Or &H1A

            Case AntennaCh.Ch13
                Data = Data Or &H3
            Case AntennaCh.Ch14
                Data = Data Or &HB
            Case AntennaCh.Ch15
                Data = Data Or &H13
            Case AntennaCh.Ch16
                Data = Data Or &H1B
        End Select
        Me.IOControl(IOMode.SetIOValue, Data)

    End Sub

    Public Sub SelectAntenna20(ByVal ch As AntennaCh)
        ' Sends the channel number itself with IOMode.SetInOut to unit address &H80 instead of the
        ' default unit.
        Dim value As Byte = ch
        Me.IOControl(IOMode.SetInOut, value, &H80&)
    End Sub

#End Region

#Region "    本体情報取得"


    Public Function GetModuleType(ByRef a_ModuleType As Short, Optional ByVal timeOut As Integer = RESPONSE_TIMEOUT_DEFAULT, _
                                    Optional ByVal unitAddress As Integer = DEFAULT_UNITADDRESS) As Integer
        ' The output is preset to UNKOWN, so any failure leaves 0.
        a_ModuleType = AsiModel.UNKOWN
        If Not Me.ModeCheck(RWFunctionMode.COMMAND Or RWFunctionMode.INVENTORY) Then Return AsiStatus.STS_ILLIGAL_OPERATION

        Dim a_recv() As Byte = Nothing
        Dim btCmdBuff() As Byte = {SubCmdCtl.ModuleType, &H0}, nRecvSize As Byte
        Dim rtn As Integer = Me.WriteCommand(MainCmd.GetControl, btCmdBuff, btCmdBuff.Length, a_recv,
                                             SyncType.SYNC, timeOut, unitAddress)
        If rtn = 0 Then
            ' Index 4, the first payload byte, must echo the ModuleType subcommand; otherwise
            ' STS_ILLIGAL_RESPONSE (-4) is returned.
            If a_recv(4) <> SubCmdCtl.ModuleType Then
                rtn = AsiStatus.STS_ILLIGAL_RESPONSE
            Else
                nRecvSize = a_recv(3) - 1
                ' The model is bytes 5 and 6, high byte first: 01 04 gives &H104.
                a_ModuleType = (CUShort(a_recv(5)) << 8) + a_recv(6)
            End If
        End If
        Return rtn
    End Function

#End Region

#Region "    ステータスコードから説明メッセージを返す"

    ''' <summary>
    ''' ステータスコードから説明メッセージを返す
    ''' </summary>
    ''' <param name="statusCode">ステータスコード</param>
    ''' <returns>ステータスコードの説明</returns>
    ''' <remarks></remarks>
    Public Shared Function GetStatusMessage(ByVal statusCode As Integer) As String

        ' Codes without a case, including STS_TIME_OUT, STS_RCV_NAK, STS_ERR_EXCEPTION and
        ' STS_ILLIGAL_RESPONSE, fall through to the generic unknown-error text.
        Select Case statusCode

            Case AsiStatus.STS_OK
                Return "正常終了"
            Case AsiStatus.STS_ILLIGAL_OPERATION
                Return "現在のモードでは実行できません"
            Case AsiStatus.STS_PORT_NOTOPEN
                Return "ポートがオープンされていません"
            Case AsiStatus.STS_ILLIGAL_PACKET
                Return "受信パケットが正しくありません"
            Case AsiStatus.STS_CANCEL_LOWPOWER
                Return "省電力連続インベントリモードが解除されました"
            Case AsiStatus.STS_ILLIGAL_STX
                Return "受信パケットの開始文字が不正"
            Case AsiStatus.STS_ILLIGAL_CMD
                Return "受信パケットのコマンドが不正"
            Case AsiStatus.STS_ILLIGAL_LEN
                Return "受信パケットのデータ長が不正"
            Case AsiStatus.STS_ILLIGAL_ETX
                Return "受信パケットの終端文字が不正"
            Case AsiStatus.STS_ILLIGAL_SUM
                Return "受信パケットのSUMが不正"
            Case AsiStatus.STS_RESPONSE_TIMEOUT
                Return "受信タイムアウト"
            Case AsiStatus.STS_TIME_OVR
                Return "タイムオーバー"
            Case AsiStatus.STS_RXBUSY_ERR
                Return "受信タイムオーバー"
            Case AsiStatus.STS_ERR
                Return "コマンド実行エラー"
            Case AsiStatus.STS_ERR_DETECT
                Return "検出エラー"
            Case AsiStatus.STS_ERR_WRITEBYTES
                Return "タグへの書き込みが不完全"
            Case AsiStatus.STS_ANT_PROTECTED
                Return "アンテナ保護回路作動"
            Case AsiStatus.STS_SUM_ERR
                Return "SUM不正"
            Case AsiStatus.STS_DATANUM_ERR
                Return "コマンドに誤りがあります"
            Case AsiStatus.STS_CMD_ERR
                Return "未対応コマンド"
            Case AsiStatus.STS_MODE_CHNG_ERR
                Return "通信モード設定エラー"

            Case AsiStatus.STS_MODE_ERR
                Return "通信モードエラー"
            Case AsiStatus.STS_CONTINUE_ERR
                Return "継続受信時エラー"
            Case AsiStatus.STS_ADRS_ERR
                Return "指定アドレスのデバイスなし"
            Case AsiStatus.STS_IIC_ERR
                Return "通信障害"
            Case AsiStatus.STS_IIC_SECT_ERR
                Return "アドレス格納領域無し"
            Case AsiStatus.STS_RDM_BLOCKS_ERR
                Return "指定ブロック数オーバー"
            Case AsiStatus.STS_NO_UID
                Return "UID無し"
            Case AsiStatus.STS_UID_POS_ERR
                Return "UID取得開始位置エラー"
            Case AsiStatus.STS_UID_NUM_ERR
                Return "取得UID数エラー"
        End Select
        Return "不明なエラー"

    End Function
#End Region

    ''' <summary>
    ''' Builds a label from the main code, the subcommand in parentheses and a description, for
    ''' example "4F(90)". For GetControl, SetControl and ISO15693, an unknown subcommand is shown in
    ''' hex through ByteToHex; commands without subcommands ignore SubCmd.
    ''' </summary>
    Public Shared Function GetCommandName(ByVal Cmd As Byte, ByVal SubCmd As Byte) As String

        Select Case Cmd

            '------------------------------------
            Case MainCmd.GetControl
                Select Case SubCmd
                    Case SubCmdCtl.status
                        Return "4F(00):動作モード取得"
                    Case SubCmdCtl.CurrentUID     'カレントUID GET要求(ISO15693)
                        Return "4F(50):カレントUID取得"
                    Case SubCmdCtl.GetUIDs
                        Return "4F(54):UIDデータ取得"

                    Case SubCmdCtl.Version   '0x90->Version
                        Return "4F(90):ROMバージョン取得"
                    Case Else
                        Return "4F(" & ByteToHex(SubCmd) & "):不明なコマンド"
                End Select
                '------------------------------------------
            Case MainCmd.SetControl

                Select Case SubCmd
                    Case SubCmdCtl.status 'ステータス

                        Return "4E(00):動作モード設定"
                    Case SubCmdCtl.CurrentUID
                        Return "4E(50):カレントUID設定"
                    Case SubCmdCtl.RFPower
                        Return "4E(9E):RF送信信号設定"
                    Case Else
                        Return "4E(" & ByteToHex(SubCmd) & "):不明なコマンド"
                End Select
                '------------------------------------
            Case MainCmd.InventoryInterval
                'The nSubCmd parameter value is ignored.
                Return "6F:連続Inventory間隔設定"

            Case MainCmd.Buzzer
                Return "42:ブザー鳴動"
                '------------------------------------
            Case MainCmd.ISO15693
                Select Case SubCmd
                    Case SubCmd15693.Inventory
                        Return "78(01):Inventory"
                    Case SubCmd15693.StayQuiet
                        Return "78(01):StayQuiet"
                    Case SubCmd15693.Inventory2  'ISO15693 Inventory2 0xf0
                        Return "78(F0):Inventory2"
                    Case SubCmd15693.ReadSingleBlock
                        Return "78(20):ReadSingleBlock"
                    Case SubCmd15693.ReadMultiBlock
                        Return "78(23):ReadMultiBlock"
                    Case SubCmd15693.GetMBlockSecSt
                        Return "78(2C):GetMBlockSecSt"
                    Case SubCmd15693.WriteSingleBlock
                        Return "78(21):WriteSingleBlock"
                    Case SubCmd15693.WriteBytes '0xA1
                        Return "78(A1):WriteBytes"
                    Case SubCmd15693.LockBlock
                        Return "78(22):LockBlock"
                    Case SubCmd15693.WriteAFI
                        Return "78(23):WriteAFI"
                    Case SubCmd15693.LockAFI
                        Return "78(28):LockAFI"
                    Case SubCmd15693.WriteDSFID
                        Return "78(29):WriteDSFID"
                    Case SubCmd15693.LockDSFID
                        Return "78(2A):LockDSFID"
                    Case SubCmd15693.GetSystemInfo
                        Return "78(2B):GetSystemInfo"
                    Case Else
                        Return "78(" & ByteToHex(SubCmd) & "):不明なコマンド"
                End Select

                '------------------------------------
            Case MainCmd.ConnectMode '通信モード
                Return "70:通信モード設定"
            Case MainCmd.InvAndPoll
                Return "71:InventoryとFeliCaPolling"
            Case MainCmd.GetIDM 'FeliCa　Polling
                Return "72:FeliCa Polling"
                '----------------------------------------
            Case MainCmd.FeliCaCMD_1
                Return "73:FeliCa通信コマンド"
            Case MainCmd.FeliCaCMD_2
                Return "74:モバイルFeliCa特定機能の起動"
            Case MainCmd.BaudRate ' 0x7B
                Return "7B:RS-232C通信ボーレート変更"
            Case MainCmd.IOControl
                Return "75:IO制御"
                '-------------------------------------
            Case MainCmd.DoorLock
                Return "F0:電気錠制御コマンド"
            Case MainCmd.DoorInfo
                Return "F1:電気錠状態取得コマンド"
            ' Unknown main commands are labelled with their own hex value.
            Case Else
                Return ByteToHex(Cmd) & ":不明なコマンド"

        End Select

    End Function

    ''' <summary>
    ''' Hex gives uppercase digits without padding, so the left pad makes 5 read "05" and &amp;HAB
    ''' read "AB".
    ''' </summary>
    Public Shared Function ByteToHex(ByVal by As Byte) As String
        Return Hex(by).PadLeft(2, "0"c)
    End Function

    ''' <summary>
    ''' Decodes as Shift_JIS; nLength 0 means the whole array, and any failure, such as a length
    ''' past the array end, returns the initial empty result.
    ''' </summary>
    Public Function Byte2String(ByVal szByte() As Byte, Optional ByVal nLength As Integer = 0) As String
        Dim strRtn = ""

        Try
            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
            If nLength = 0 Then nLength = szByte.Length
            strRtn = enc.GetString(szByte, 0, nLength)

        Catch

        End Try
        Return strRtn

    End Function


#End Region

#Region "    各メインコマンド別の private 関数か？"
    ''' <summary>
    ''' Reads eight bytes from offset in the machine's byte order; BitConverter throws when fewer
    ''' than eight bytes follow offset.
    ''' </summary>
    Public Shared Function GetUid(ByVal byData() As Byte, Optional ByVal offset As Integer = 0) As Long
        Return BitConverter.ToInt64(byData, offset)
    End Function

    Private Function ModeCheck(ByVal mode As RWFunctionMode) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Converts through the sixteen-digit hex string, so bytes come out most significant first:
    ''' &amp;H0102030405060708 gives 01 02 03 04 05 06 07 08, the reverse of uint64_Array.
    ''' </summary>
    Private Function int64_Array(ByVal ddw64 As Long) As Byte()

        Dim btRef As String = ddw64.ToString("X16")
        Dim btRtn(7) As Byte

        For i As Integer = 0 To 7
            btRtn(i) = Convert.ToByte(Mid(btRef, ((i * 2) + 1), 2), 16)
        Next

        Return btRtn
    End Function

    ''' <summary>
    ''' Same hex-string route, but hex pair i is stored at index 7 - i, so the least significant
    ''' byte ends up at index 0, the order in which the ISO15693 methods send UIDs.
    ''' </summary>
    Private Function uint64_Array(ByVal ddw64 As ULong) As Byte()

        Dim btRef As String = ddw64.ToString("X16")
        Dim btRtn(7) As Byte

        For i As Integer = 0 To 7
            '7ー配列の添え字　下位ビットに合わせる
            btRtn(7 - i) = Convert.ToByte(Mid(btRef, ((i * 2) + 1), 2), 16)
        Next

        Return btRtn
    End Function
#End Region

#Region "    コマンド処理中の種類  ・ ソース処理中の種類  "

    'TAG種類
    Public Enum TagType As Byte
        ''' <summary>
        ''' Reply type codes tested by Multi_Polling, which also handles types 3 and 4 as literals.
        ''' </summary>
        TAG_ISO15693 = &H1&     'ISO15693
        TAG_FeliCa = &H2&       'FeliCa
    End Enum

    ''' <summary>
    ''' Read only by WriteCommand; every WriteCommand call in this class passes SYNC.
    ''' </summary>
    Public Enum SyncType As Byte
        ''' <summary>デフォルト</summary>
        ''' <remarks>コマンドを実行した後で,戻りを応答するもの(3秒ほど帰ってこなかったタイムオーバエラー)</remarks>
        SYNC
        ''' <summary>実行した後で戻りがある場合、その時にイベントの発生するもの,イベント不要　always false.</summary>
        ''' <remarks>
        ''' <para></para>
        ''' </remarks>
        ASYNC
    End Enum

    ''' <summary>
    ''' Sent as the option byte of the block-read commands; of these bits, the class itself acts
    ''' only on UID_DIRECT, which appends the UID to the payload.
    ''' </summary>
    Public Enum OptionFlag As Integer
        UID_DIRECT = &H1
        UID_CURRENT = &H2
        GET_SECURITY = &H10
    End Enum


    ''' <summary>
    ''' Bit flags, so modes combine with Or, as GetModuleType does when it passes them to ModeCheck.
    ''' </summary>
    Private Enum RWFunctionMode As Integer
        COMMAND = &H1&
        INVENTORY = &H2&
        INVENTORY_LOWPOWER = &H4&
        INV_AND_FELICA = &H8&
        FELICAPOLLING = &H20&
        MODERESET = &H40&
        UNKOWN = &H80&
    End Enum

#End Region

End Class
