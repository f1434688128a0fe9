' Keeps a set of display coordinates, on/off flags, numeric options and text values together as
' one object and stores it as XML. SettingWrite passes the whole instance to XmlSerializer, which
' writes every public read/write property to Setting.xml. SettingRead does the reverse and returns
' a separate Settings object instead of filling in the instance it is called on. The private
' fields are reached only through the properties, so a value is saved only if it has a public
' property. The parameterless constructor supplies the defaults for a fresh object, and a read
' ends up with those same defaults when the file is missing or cannot be read.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Public Class Settings
    Private _DispMouse As Boolean '時計マウス追従
    ''' <summary>
    ''' Coordinates accept any Integer, including negative values; nothing in this class checks
    ''' them.
    ''' </summary>
    Private _DisplayLeft As Integer = 0 '時計の左座標
    Private _DisplayTop As Integer = 0 '時計の上座標
    Private _bmenuDisplayLeft As Integer = 0 'ボタンメニューの左座標
    Private _bmenuDisplayTop As Integer = 0 'ボタンメニューの上座標
    Private _VersionCheckDate As Integer = 0 'バージョンチェックを行った日付
    Private _TopMost As Boolean = False '時計の最前面表示オプション
    Private _Dateshow As Boolean = False '日付表示オプション
    Private _StpwOff As Boolean = False 'ストップウォッチ表示オプション
    Private _Petoff As Boolean = False 'ペットoff
    Private _PetAutoMode As Boolean = False 'ペットの自動移動
    Private _PetType As String 'ペット種類オプション
    ''' <summary>
    ''' Field initializers run before the constructor body, so where the constructor assigns a field
    ''' again, as it does with 240 here, the constructor's value wins; edit both places to keep them
    ''' in step.
    ''' </summary>
    Private _TimerInterval As Integer = 240 ' インターバル
    Private _mnuMainOff As Boolean = False    'メニュー表示モード
    Private _intSkinID As Integer = 0 '時計表示スキン
    ''' <summary>
    ''' This field has no initializer, and the constructor sets it to 1, so a new object starts at 1
    ''' rather than at the Double default of 0.
    ''' </summary>
    Private _sukesuke As Double '時計透明度
    ''' <summary>
    ''' The alarm value is kept as text, and the setter does no format check; the constructor
    ''' default is "00:00:00".
    ''' </summary>
    Private _strAlarm As String 'アラーム時刻
    Private _flgAlarm As Boolean 'アラームをつけるかのフラグ
    Private _flgBmenu As Boolean 'ボタンメニューを表示しているか
    Private _mnuLaunch As Boolean = False 'ランチャー表示モード
    ''' <summary>
    ''' The three launcher strings get no initializer and no constructor value, so they stay Nothing
    ''' until set. XmlSerializer leaves Nothing strings out of the file, and a later read keeps them
    ''' Nothing.
    ''' </summary>
    Private _Launcher1 As String 'ランチャー　１
    Private _Launcher2 As String 'ランチャー　２
    Private _Launcher3 As String 'ランチャー　３
    ''' <summary>
    ''' This flag gets no constructor value, so it starts False, and a file without this element
    ''' also reads back False.
    ''' </summary>
    Private _flgTimeSignal As Boolean '時報を鳴らすかどうか

    ' サウンド設定
    Private _SoundSWStart As String = ""
    ''' <summary>
    ''' The sound strings start as empty strings, unlike the launcher strings. They are therefore
    ''' written to the XML as empty elements and read back as "" rather than Nothing.
    ''' </summary>
    Private _SoundSWStop As String = ""
    Private _SoundSWReset As String = ""
    Private _SoundPet As String = ""
    Private _SoundInput As String = ""
    Private _SoundInputSubmit As String = ""
    Private _SoundWindowClose As String = ""
    Private _SoundAlarm As String = ""
    Private _SoundFishingStart As String = ""
    Private _SoundFishingAlarm As String = ""
    Private _SoundFishingHook As String = ""
    Private _SoundTimeSignal As String = ""
    Private _SoundPetBagStart As String = ""
    Private _SoundPetBagAlarm As String = ""

    '--------------------------------------------------
    ' [触媒] ntp から 日付を取得
    '--------------------------------------------------
    Private _strNtpUrl As String = ""
    ''' <summary>
    ''' The initializer above is empty, but the constructor overwrites it with a host name, so a new
    ''' object and a failed read both carry that host.
    ''' </summary>
    Public Property strNtpUrl() As String
        Get
            Return _strNtpUrl
        End Get

        Set(ByVal Value As String)
            _strNtpUrl = Value
        End Set
    End Property

    ''' <summary>
    ''' Each sound property passes its value through unchecked. XmlSerializer uses the property name
    ''' as the element name, so after a rename, values saved under the old name are ignored on the
    ''' next read and fall back to the constructor default.
    ''' </summary>
    Public Property SoundSWStart() As String
        Get
            Return _SoundSWStart
        End Get

        Set(ByVal Value As String)
            _SoundSWStart = Value
        End Set
    End Property

    Public Property SoundSWStop() As String
        Get
            Return _SoundSWStop
        End Get

        Set(ByVal Value As String)
            _SoundSWStop = Value
        End Set
    End Property


    Public Property SoundSWReset() As String
        Get
            Return _SoundSWReset
        End Get

        Set(ByVal Value As String)
            _SoundSWReset = Value
        End Set
    End Property

    Public Property SoundPet() As String
        Get
            Return _SoundPet
        End Get

        Set(ByVal Value As String)
            _SoundPet = Value
        End Set
    End Property
    Public Property SoundInput() As String
        Get
            Return _SoundInput
        End Get

        Set(ByVal Value As String)
            _SoundInput = Value
        End Set
    End Property

    Public Property SoundInputSubmit() As String
        Get
            Return _SoundInputSubmit
        End Get

        Set(ByVal Value As String)
            _SoundInputSubmit = Value
        End Set
    End Property

    Public Property SoundWindowClose() As String
        Get
            Return _SoundWindowClose
        End Get

        Set(ByVal Value As String)
            _SoundWindowClose = Value
        End Set
    End Property

    Public Property SoundAlarm() As String
        Get
            Return _SoundAlarm
        End Get

        Set(ByVal Value As String)
            _SoundAlarm = Value
        End Set
    End Property

    Public Property SoundFishingStart() As String
        Get
            Return _SoundFishingStart
        End Get

        Set(ByVal Value As String)
            _SoundFishingStart = Value
        End Set
    End Property

    Public Property SoundFishingAlarm() As String
        Get
            Return _SoundFishingAlarm
        End Get

        Set(ByVal Value As String)
            _SoundFishingAlarm = Value
        End Set
    End Property

    Public Property SoundFishingHook() As String
        Get
            Return _SoundFishingHook
        End Get

        Set(ByVal Value As String)
            _SoundFishingHook = Value
        End Set
    End Property


    Public Property SoundTimeSignal() As String
        Get
            Return _SoundTimeSignal
        End Get

        Set(ByVal Value As String)
            _SoundTimeSignal = Value
        End Set
    End Property

    Public Property SoundPetBagStart() As String
        Get
            Return _SoundPetBagStart
        End Get

        Set(ByVal Value As String)
            _SoundPetBagStart = Value
        End Set
    End Property

    Public Property SoundPetBagAlarm() As String
        Get
            Return _SoundPetBagAlarm
        End Get

        Set(ByVal Value As String)
            _SoundPetBagAlarm = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value as given, with no clamping to any range.
    ''' </summary>
    Public Property DisplayLeft() As Integer
        Get
            Return _DisplayLeft
        End Get

        Set(ByVal Value As Integer)
            _DisplayLeft = Value
        End Set
    End Property

    Public Property DisplayTop() As Integer
        Get
            Return _DisplayTop
        End Get

        Set(ByVal Value As Integer)
            _DisplayTop = Value
        End Set
    End Property

    ' ボタンメニューの位置
    Public Property bmenuDisplayLeft() As Integer
        Get
            Return _bmenuDisplayLeft
        End Get

        Set(ByVal Value As Integer)
            _bmenuDisplayLeft = Value
        End Set
    End Property

    ' ボタンメニューの位置
    Public Property bmenuDisplayTop() As Integer
        Get
            Return _bmenuDisplayTop
        End Get

        Set(ByVal Value As Integer)
            _bmenuDisplayTop = Value
        End Set
    End Property


    Public Property TopMost() As Boolean
        Get
            Return _TopMost
        End Get

        Set(ByVal Value As Boolean)
            _TopMost = Value
        End Set
    End Property

    Public Property DateShow() As Boolean
        Get
            Return _Dateshow
        End Get

        Set(ByVal Value As Boolean)
            _Dateshow = Value
        End Set
    End Property


    Public Property StpwOff() As Boolean
        Get
            Return _StpwOff
        End Get

        Set(ByVal Value As Boolean)
            _StpwOff = Value
        End Set
    End Property

    Public Property Petoff() As Boolean
        Get
            Return _Petoff
        End Get

        Set(ByVal Value As Boolean)
            _Petoff = Value
        End Set
    End Property

    Public Property PetType() As String
        Get
            Return _PetType
        End Get

        Set(ByVal Value As String)
            _PetType = Value
        End Set
    End Property

    Public Property PetAutoMode() As Boolean
        Get
            Return _PetAutoMode
        End Get

        Set(ByVal Value As Boolean)
            _PetAutoMode = Value
        End Set
    End Property

    Public Property TimerInterval() As Integer
        Get
            Return _TimerInterval
        End Get

        Set(ByVal Value As Integer)
            _TimerInterval = Value
        End Set
    End Property

    ''' <summary>
    ''' Any Double is stored here; this class does not limit the range.
    ''' </summary>
    Public Property sukesuke() As Double
        Get
            Return _sukesuke
        End Get

        Set(ByVal Value As Double)
            _sukesuke = Value
        End Set
    End Property

    Public Property mnuMainOff() As Boolean
        Get
            Return _mnuMainOff
        End Get

        Set(ByVal Value As Boolean)
            _mnuMainOff = Value
        End Set
    End Property

    Public Property mnuLaunch() As Boolean
        Get
            Return _mnuLaunch
        End Get

        Set(ByVal Value As Boolean)
            _mnuLaunch = Value
        End Set
    End Property

    Public Property Launcher1() As String
        Get
            Return _Launcher1
        End Get

        Set(ByVal Value As String)
            _Launcher1 = Value
        End Set
    End Property

    Public Property Launcher2() As String
        Get
            Return _Launcher2
        End Get

        Set(ByVal Value As String)
            _Launcher2 = Value
        End Set
    End Property

    Public Property Launcher3() As String
        Get
            Return _Launcher3
        End Get

        Set(ByVal Value As String)
            _Launcher3 = Value
        End Set
    End Property

    Public Property flgTimeSignal() As Boolean
        Get
            Return _flgTimeSignal
        End Get

        Set(ByVal Value As Boolean)

            _flgTimeSignal = Value
        End Set
    End Property

    Public Property strAlarm() As String
        Get
            Return _strAlarm
        End Get

        Set(ByVal Value As String)
            _strAlarm = Value
        End Set
    End Property

    Public Property intSkinID() As Integer
        Get
            Return _intSkinID
        End Get

        Set(ByVal Value As Integer)
            _intSkinID = Value
        End Set
    End Property

    Public Property flgAlarm() As Boolean
        Get
            Return _flgAlarm
        End Get

        Set(ByVal Value As Boolean)
            _flgAlarm = Value
        End Set
    End Property

    Public Property flgBmenu() As Boolean
        Get
            Return _flgBmenu
        End Get

        Set(ByVal Value As Boolean)
            _flgBmenu = Value
        End Set
    End Property

    Public Property VersionCheckDate() As Integer
        Get
            Return _VersionCheckDate
        End Get

        Set(ByVal Value As Integer)
            _VersionCheckDate = Value
        End Set
    End Property

    'デフォルトコンストラクタ
    Public Sub New()
        ' XmlSerializer needs a public parameterless constructor and calls this one before
        ' applying the elements it finds, so each value set here is the fallback for any element
        ' the file lacks. For example, a Setting.xml that holds only DisplayLeft 100 reads back
        ' with DisplayLeft 100, flgBmenu True and PetType "pet_piyo".
        _intSkinID = 0
        _DisplayLeft = 0
        _DisplayTop = 0
        _bmenuDisplayLeft = 0
        _bmenuDisplayTop = 0
        _TopMost = False
        _Dateshow = False
        _StpwOff = False
        _Petoff = False
        _mnuLaunch = False
        _TimerInterval = 240
        _mnuMainOff = False
        _sukesuke = 1
        _strAlarm = "00:00:00"
        _flgAlarm = False
        ' This is the one flag the constructor sets to True. Its field has no initializer, so
        ' without this line it would start False.
        _flgBmenu = True
        _PetAutoMode = False
        ' _PetType has no initializer, so this line is its only default.
        _PetType = "pet_piyo"
        _VersionCheckDate = 0
        _strNtpUrl = "ntp.ring.gr.jp"

    End Sub

    '設定書き込み
    Public Sub SettingWrite()
        'XMLシリアライザ作成
        Dim xs As New XmlSerializer(GetType(Settings))

        'XML生成
        Dim fs As New FileStream("Setting.xml", FileMode.Create)
        ' FileMode.Create makes a new file or truncates an existing one, so each write replaces
        ' all the earlier content, and the name must match the one SettingRead opens. Serializing
        ' Me writes the current value of every public property, including ones never changed from
        ' the constructor defaults.
        xs.Serialize(fs, Me)
        ' Closing flushes the buffered XML to disk and releases the file so a later SettingRead
        ' can open it.
        fs.Close()

    End Sub

    '設定読み込み
    Public Function SettingRead() As Settings

        'XMLシリアライザ作成
        Dim xs As New XmlSerializer(GetType(Settings))
        ' ret starts as a default Settings so that any failure below still returns a usable
        ' object. Me is never changed, so callers must take the returned value, as in s =
        ' s.SettingRead().
        Dim ret As New Settings

        'XMLファイル読み込み
        Try
            ' The relative name resolves against the current working folder, not the program
            ' folder. Reading and writing must run with the same working folder to see the same
            ' file.
            ' Using closes the file also when the XML cannot be read.
            Using fs2 As New FileStream("Setting.xml", FileMode.Open)
                ' If Deserialize throws, for example on malformed XML, the assignment never
                ' happens and ret keeps its defaults. The empty Catch below also swallows a
                ' missing file, so the caller is told about neither case.
                ret = CType(xs.Deserialize(fs2), Settings)
            End Using

        Catch

        End Try

        ' The result is either the fully read object or the untouched default object; a file that
        ' fails partway never yields a mix of read values and defaults.
        Return ret
    End Function


End Class
