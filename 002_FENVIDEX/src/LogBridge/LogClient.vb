' Links a client program to the FENVIDEX logger over a socket and turns the logger's tag-wrapped
' replies into .NET events. Requests are built as <CMD>...</CMD> strings and sent through
' SendData. Client_onData buffers incoming text, cuts it into whole records and passes them to
' Client_onDataArrival, which routes each one by instruction name to a Parse method on its own
' thread; that method raises the matching event. Settings come from a per-application JSON file
' loaded in the constructor. A one-second timer polls band, mode and frequency while the rig
' reports a frequency above zero.
Imports System.IO
Imports System.Threading
Imports System.Timers
Imports nucs.JsonSettings

Namespace LogBridge

  ''' <summary>
  ''' One instance owns one SocketClient link, one settings file and one optional debug window. The
  ''' constructor must finish before any setting property is read, because those properties reach
  ''' straight into Settings.
  ''' </summary>
  Public Class LogClient
    Implements IDisposable

    ''' <summary>
    ''' Program name to be used for program to program talk to FENVIDEX software.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EnuContestName
      ''' <summary>
      ''' ParseProgramName never returns None; only ClinetDisconnect sets it, so None marks a client
      ''' that has no logger connected.
      ''' </summary>
      None = 0
      AmateurContestLog
      ARRL10Meter
      ARRL160Meter
      ARRLRTTY
      CQ160Meter
      CQWW
      CQWPX
      FieldDay
      FISTS
      IARUHF
      InternationalDX
      NASprint
      NAQP
      Sweepstakes
      QRPARCI
      RAC
      RookieRoundup
      StateQSOParty
      StewPerry
      TenTen
      VHFContest
      AfricaIntDX
      AsianDX
      ItalianIntDX
      OceaniaDX
      WinterFieldDay
      WorkedAllEuropeDX
      CQWWDXRTTY
      SchoolRoundup
      NCJQSOParty
      NCJSprint
      KidsDay
      ''' <summary>
      ''' NAQPSPRINT is an alias that shares NASprint's value, so both names compare equal and
      ''' ParseProgramName only ever yields NASprint.
      ''' </summary>
      NAQPSPRINT = NASprint
    End Enum

    ''' <summary>
    ''' Log fields names
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EnuFields
      ''' <summary>
      ''' Member order must match the Fields and FieldLabels arrays, and all three hold 54 values
      ''' (ExchangeField shares CQZone's).
      ''' UpdateLogField uses the enum value as an index into Fields, and ParseVisibelFields maps a
      ''' Fields index to the same index in FieldLabels.
      ''' </summary>
      Dialogue
      TenTen
      Age
      ARCI
      Band
      [Call]
      Category
      Check
      fdClass
      Comments
      Continent
      CountryWorked
      CountyR
      CQZone
      [Date]
      Fists
      Frequency
      Grid
      IARUzone
      IOTA
      ITUZ
      LightHouse
      Mode
      NameR
      Other1
      Other2
      Other3
      Other4
      Other5
      Other6
      Other7
      Other8
      Points
      Power
      Precedence
      Prefix
      PropMode
      QSLConfByR
      QSLConfByS
      QSLR
      QSLS
      QTHGroup
      RSTR
      RSTS
      SatName
      Section
      SerialNoR
      SPC
      SpcNum
      State
      TimeOff
      TimeOn
      SerialNumberSent
      ExchangeSent
      ''' <summary>
      ''' Because the value is CQZone's, UpdateLogField(ExchangeField, ...) looks up Fields at the
      ''' CQZone index and writes to TXTENTRYCQZONE.
      ''' </summary>
      ExchangeField = CQZone
    End Enum

    ''' <summary>
    ''' Structure to hold information about the operator
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure StruOpInfo
      ''' <summary>
      ''' ParseOPInfoResponse fills every member from one OPINFORESPONSE record; a tag missing from
      ''' the reply leaves its member as "". IsDX reads Country from the copy kept in opInfo.
      ''' </summary>
      Public Callsign As String
      Public Name As String
      Public State As String
      Public Section As String
      Public opClass As String
      Public Country As String
      Public CQZ As String
      Public ITUZ As String
      Public Latitude As String
      Public Longitude As String
      Public County As String
      Public Continent As String
    End Structure

    ''' <summary>
    ''' Other1 to Other8 hold values 0 to 7, in the same order as the eight names in OtherFields.
    ''' </summary>
    Public Enum EnuOtherFields
      Other1
      Other2
      Other3
      Other4
      Other5
      Other6
      Other7
      Other8
    End Enum

    ''' <summary>
    ''' LOG names
    ''' </summary>
    ''' <remarks></remarks>
    Public OtherFields As String() = {"txtEntryOther1",  'txtEntryOther1
                                      "txtEntryOther2",  'txtEntryOther2
                                      "txtEntryOther3",  'txtEntryOther3
                                      "txtEntryOther4",  'txtEntryOther4
                                      "txtEntryOther5",  'txtEntryOther5
                                      "txtEntryOther6",  'txtEntryOther6
                                      "txtEntryOther7",  'txtEntryOther7
                                      "txtEntryOther8"}  'txtEntryOther8

    ''' <summary>
    ''' LOG field names as displayed on FENVIDEX
    ''' </summary>
    ''' <remarks></remarks>
    Public FieldLabels As String() = {"Dialogue",           'LBLDIALOGUE
                                      "TenTen",             'TXTENTRY1010
                                      "Age",                'TXTENTRYAGE
                                      "ARCI",               'TXTENTRYARCI
                                      "Band",               'TXTENTRYBAND
                                      "Callsign",           'TXTENTRYCALL
                                      "Category",           'TXTENTRYCATEGORY
                                      "Check",              'TXTENTRYCHECK
                                      "fdClass",            'TXTENTRYCLASS
                                      "Comments",           'TXTENTRYCOMMENTS
                                      "Continent",          'TXTENTRYCONTINENT
                                      "CountryWorked",      'TXTENTRYCOUNTRYWORKED
                                      "CountyR",            'TXTENTRYCOUNTYR
                                      "CQZone",             'TXTENTRYCQZONE
                                      "Date",               'TXTENTRYDATE
                                      "Fists",              'TXTENTRYFISTS
                                      "Frequency",          'TXTENTRYFREQUENCY
                                      "Grid",               'TXTENTRYGRID
                                      "IARUzone",           'TXTENTRYIARUZONE
                                      "IOTA",               'TXTENTRYIOTA
                                      "ITUZ",               'TXTENTRYITUZ
                                      "LightHouse",         'TXTENTRYLIGHTHOUSE
                                      "Mode",               'TXTENTRYMODE
                                      "Name",               'TXTENTRYNAMER
                                      "Other1",             'TXTENTRYOTHER1
                                      "Other2",             'TXTENTRYOTHER2
                                      "Other3",             'TXTENTRYOTHER3
                                      "Other4",             'TXTENTRYOTHER4
                                      "Other5",             'TXTENTRYOTHER5
                                      "Other6",             'TXTENTRYOTHER6
                                      "Other7",             'TXTENTRYOTHER7
                                      "Other8",             'TXTENTRYOTHER8
                                      "Points",             'TXTENTRYPOINTS
                                      "Power",              'TXTENTRYPOWER
                                      "Precedence",         'TXTENTRYPRECEDENCE
                                      "Prefix",             'TXTENTRYPREFIX
                                      "PropMode",           'TXTENTRYPROPMODE
                                      "QSLConfByR",         'TXTENTRYQSLCONFBYR
                                      "QSLConfByS",         'TXTENTRYQSLCONFBYS
                                      "QSL",                'TXTENTRYQSLR
                                      "QSLS",               'TXTENTRYQSLS
                                      "QTHGroup",           'TXTENTRYQTHGROUP
                                      "RSTR",               'TXTENTRYRSTR
                                      "RSTS",               'TXTENTRYRSTS
                                      "SatName",            'TXTENTRYSATNAME
                                      "Section",            'TXTENTRYSECTION
                                      "SerialNoR",          'TXTENTRYSERIALNOR
                                      "SPC",                'TXTENTRYSPC
                                      "SpcNum",             'TXTENTRYSPCNUM
                                      "State",              'TXTENTRYSTATE
                                      "TimeOff",            'TXTENTRYTIMEOFF
                                      "TimeOn",             'TXTENTRYTIMEON
                                      "SerialNoS",          'TXTENTRYSERIALNOS
                                      "ExchangeSent"}       'TXTENTRYEXCHANGESENT

    ''' <summary>
    ''' LOG field tags in the screen form
    ''' </summary>
    ''' <remarks></remarks>
    Public Fields As String() = {"LBLDIALOGUE",
                                 "TXTENTRY1010",
                                 "TXTENTRYAGE",
                                 "TXTENTRYARCI",
                                 "TXTENTRYBAND",
                                 "TXTENTRYCALL",
                                 "TXTENTRYCATEGORY",
                                 "TXTENTRYCHECK",
                                 "TXTENTRYCLASS",
                                 "TXTENTRYCOMMENTS",
                                 "TXTENTRYCONTINENT",
                                 "TXTENTRYCOUNTRYWORKED",
                                 "TXTENTRYCOUNTYR",
                                 "TXTENTRYCQZONE",
                                 "TXTENTRYDATE",
                                 "TXTENTRYFISTS",
                                 "TXTENTRYFREQUENCY",
                                 "TXTENTRYGRID",
                                 "TXTENTRYIARUZONE",
                                 "TXTENTRYIOTA",
                                 "TXTENTRYITUZ",
                                 "TXTENTRYLIGHTHOUSE",
                                 "TXTENTRYMODE",
                                 "TXTENTRYNAMER",
                                 "TXTENTRYOTHER1",
                                 "TXTENTRYOTHER2",
                                 "TXTENTRYOTHER3",
                                 "TXTENTRYOTHER4",
                                 "TXTENTRYOTHER5",
                                 "TXTENTRYOTHER6",
                                 "TXTENTRYOTHER7",
                                 "TXTENTRYOTHER8",
                                 "TXTENTRYPOINTS",
                                 "TXTENTRYPOWER",
                                 "TXTENTRYPRECEDENCE",
                                 "TXTENTRYPREFIX",
                                 "TXTENTRYPROPMODE",
                                 "TXTENTRYQSLCONFBYR",
                                 "TXTENTRYQSLCONFBYS",
                                 "TXTENTRYQSLR",
                                 "TXTENTRYQSLS",
                                 "TXTENTRYQTHGROUP",
                                 "TXTENTRYRSTR",
                                 "TXTENTRYRSTS",
                                 "TXTENTRYSATNAME",
                                 "TXTENTRYSECTION",
                                 "TXTENTRYSERIALNOR",
                                 "TXTENTRYSPC",
                                 "TXTENTRYSPCNUM",
                                 "TXTENTRYSTATE",
                                 "TXTENTRYTIMEOFF",
                                 "TXTENTRYTIMEON",
                                 "TXTENTRYSERIALNOS",
                                 "TXTENTRYEXCHANGESENT"}

    ''' <summary>
    ''' IsStateQSOParty compares the lower-cased second word of the program name against this list.
    ''' It tests one word only, so it holds single words such as "new", "north", "south", "west" and
    ''' "rhode" for state names of two words. Every entry is lower case, because the name is
    ''' lower-cased before the test.
    ''' </summary>
    Private QSOPartyNames As String() = {"7qp", "azqp", "alqp",
                                         "arqp", "bcqp", "caqp",
                                         "coqp", "ctqp", "deqp",
                                         "flqp", "gaqp", "hiqp",
                                         "idqp", "ilqp", "inqp",
                                         "iaqp", "ksqp", "kyqp",
                                         "laqp", "meqp", "mdqp",
                                         "maqp", "miqp", "mnqp",
                                         "moqp", "msqp", "mtqp",
                                         "nbqp", "nvqp", "nhqp",
                                         "njqp", "ncqp", "ndqp",
                                         "ohqp", "onqp", "orqp",
                                         "paqp", "riqp", "scqp",
                                         "sdqp", "tnqp", "txqp",
                                         "utqp", "vtqp", "vaqp",
                                         "waqp", "wvqp", "wiqp",
                                         "wyqp", "usaqp", "alabama",
                                         "arizona", "arkansas", "british",
                                         "california", "colorado", "connecticut",
                                         "delaware", "florida", "georgia",
                                         "hawaii", "idaho", "illinois",
                                         "indiana", "iowa", "kansas",
                                         "kentucky", "louisiana", "maine",
                                         "maryland-dc", "massachusetts", "michigan",
                                         "minnesota", "mississippi", "missouri",
                                         "montana", "nebraska", "nevada",
                                         "new", "north", "pennsylvania",
                                         "rhode", "south", "texas",
                                         "tennessee", "utah", "vermont",
                                         "virginia", "washington", "west",
                                         "wisconsin", "wyoming"}

    ''' <summary>
    ''' Instance of operator info structure to hold information about the operator
    ''' </summary>
    ''' <remarks></remarks>
    Public opInfo As StruOpInfo

    ''' <summary>
    ''' DX spot information.
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure StruDXSpot
      ''' <summary>
      ''' ParseDXSpots fills each member from one DXSPOT record. Call comes from CALL, Frequency
      ''' from FREQ, Multi from MULT and Prefix from PFX; a tag that is absent gives "".
      ''' </summary>
      Public [Call] As String
      Public Prefix As String
      Public Frequency As String
      Public Time As String
      Public Country As String
      Public Band As String
      Public Mode As String
      Public Multi As String
      Public LOTW As String
    End Structure

    ''' <summary>
    ''' Structure to hold one search result
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure StruSearch
      ''' <summary>
      ''' ParseSearchResponse builds one of these per record. time is read from the TIMEON tag, and
      ''' modetst from MODETST, which is a different tag from MODE.
      ''' </summary>
      Public callsign As String
      Public [date] As String
      Public time As String
      Public band As String
      Public mode As String
      Public modetst As String
    End Structure

    ''' <summary>
    ''' The debug window exists only while ShowDebug was on when Enabled was set to True. Every
    ''' PostDebug call first checks it for Nothing, because DebugOutput_FormDisposing clears it when
    ''' the window closes.
    ''' </summary>
    Private WithEvents DebugOutput As frmDebug
    ''' <summary>
    ''' Fires every 1000 ms on a thread-pool thread once enabled. It repeats because AutoReset is
    ''' True. It is switched on and off only through IsRigResponse, apart from Enabled = False and
    ''' Dispose.
    ''' </summary>
    Dim WithEvents RigPollTimer As New System.Timers.Timer(1000)
    ''' <summary>
    ''' Ends in a backslash so that the file name can be joined to it directly when ConfigFileName
    ''' is built.
    ''' </summary>
    Dim UserDataFolder As String = ""
    Dim ConfigFileName As String = ""
    Dim Settings As TSettings
    ''' <summary>
    ''' These hold the last band, mode, contest mode and frequency that ParseReadBMFResponse parsed
    ''' without error. They stay "" until the first good READBMFRESPONSE arrives, and GetBand,
    ''' GetMode and GetFrequency return them unchanged.
    ''' </summary>
    Dim currentBand As String = ""
    Dim currentMode As String = ""
    Dim currentFreq As String = ""
    Dim currentContestMode As String = ""
    Dim ThisApp As String = ""
    ''' <summary>
    ''' This starts as AmateurContestLog. It becomes the parsed program after PROGRAMRESPONSE, and
    ''' None after a disconnect.
    ''' </summary>
    Private mCurrentProgram As EnuContestName = EnuContestName.AmateurContestLog


    ''' <summary>
    ''' Each entry reads "control,label", for example "TXTENTRYCALL,Callsign". The list is rebuilt
    ''' on each VISIBLEFIELDSRESPONSE and stays Nothing until the first one arrives.
    ''' </summary>
    Private mVisibleFields As List(Of String)
    ''' <summary>
    ''' CheckForSN overwrites this on every visible-fields reply, so a value set through
    ''' HasSerialNumber lasts only until the next one.
    ''' </summary>
    Private mHasSerialNumber As Boolean

    Property CurrentProgram() As EnuContestName
      Get
        Return mCurrentProgram
      End Get
      Set(ByVal value As EnuContestName)
        mCurrentProgram = value
      End Set
    End Property
    Property HasSerialNumber() As Boolean
      Get
        Return mHasSerialNumber
      End Get
      Set(ByVal value As Boolean)
        mHasSerialNumber = value
      End Set
    End Property

    ''' <summary>
    ''' CustomModes hands out this array itself, not a copy, so a caller that writes into an element
    ''' changes the list for every later caller.
    ''' </summary>
    Private mCustomModes As String() = {
                                     "CW",
                                     "LSB",
                                     "USB",
                                     "AM",
                                     "FM",
                                     "RTTY"
                                   }
    Private _isrigresponse As Boolean
    Private mRigName As String
    ''' <summary>
    ''' Every event except EnterEvent and SocketError is raised from a thread started in
    ''' Client_onDataArrival, ClinetDisconnect's thread or the caller of Connect. Handlers that
    ''' touch forms must marshal back to the UI thread themselves.
    ''' </summary>
    Public Event APIVersion(ByVal api As String, ByVal name As String, ByVal version As String)
    Public Event OperatorInfo(ByVal opInfo As StruOpInfo)
    Public Event QSOCount(ByVal count As Integer)
    Public Event NextSeriallNumber(ByVal nextSerialNumber As Integer)
    Public Event DupeCheckReturn(ByVal Callsign As String, ByVal DupeResponse As String, dupe As Boolean)
    Public Event RigResponse(ByVal rig As String)
    Public Event BandModeFreq(ByVal band As String, ByVal Mode As String, ByVal contestMode As String, ByVal Freq As String)
    Public Event UpdateState(ByVal state As Boolean)
    Public Event EnterResponse(ByVal count As Integer)
    Public Event ReaderResponse(ByVal ControlName As String, ByVal Value As String)
    Public Event AllFields(ByVal _fields As Hashtable)
    Public Event VisibleFields(ByVal _fields As List(Of String))
    Public Event SearchResponse(ByVal data As List(Of StruSearch))
    Public Event SocketError(ByVal err As String)
    Public Event Status(ByVal state As Boolean)
    Public Event DXSpot(ByVal spot As StruDXSpot)
    Public Event EnterEvent()
    Public Event CallTabEvent(ByVal callsign As String)
    Public Event SendQTC(ByVal msg As String)

    ''' <summary>
    ''' Flag that the rig responds; it switches the rig poll timer on or off.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property IsRigResponse() As Boolean
      Get
        Return _isrigresponse
      End Get
      Set(value As Boolean)
        ' Setting the flag also starts or stops the READBMF poll. ParseReadBMFResponse sets it
        ' from the reported frequency, so polling keeps going only while the rig answers with a
        ' frequency above zero.
        _isrigresponse = value
        RigPollTimer.Enabled = value
      End Set
    End Property

    ''' <summary>
    ''' Rig name as on FENVIDEX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property RigName As String
      Get
        Return mRigName
      End Get
    End Property

    ''' <summary>
    ''' Custom list of modes.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property CustomModes As String()
      Get
        Return mCustomModes
      End Get
    End Property

    ''' <summary>
    ''' Host name or ip address where FENVIDEX program is running and listening. Typically "localhost" or 127.0.0.1 unless FENVIDEX is on another computer on the network.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Host() As String
      Get
        ' Host and Port go straight to Settings without calling Save, so a change made here
        ' reaches the file only when another setter saves.
        Return Settings.Host
      End Get
      Set(ByVal value As String)
        Settings.Host = value
      End Set
    End Property

    ''' <summary>
    ''' Port number where FENVIDEX program is listening.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Port() As Integer
      Get
        Return Settings.Port
      End Get
      Set(ByVal value As Integer)
        Settings.Port = value
      End Set
    End Property

    ''' <summary>
    ''' API version
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property API() As String
      Get
        Return mAPI
      End Get
    End Property
    ''' <summary>
    ''' This holds the APIVER text from the last PROGRAMRESPONSE. ClinetDisconnect clears it to "".
    ''' </summary>
    Dim mAPI As String = ""

    ''' <summary>
    ''' FENVIDEX Program name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ProgramName() As String
      Get
        Return mProgramName
      End Get
    End Property
    Private mProgramName As String = ""

    ''' <summary>
    ''' FENVIDEX Program version
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ProgramVersion() As String
      Get
        Return mProgramVersion
      End Get
    End Property
    Private mProgramVersion As String = ""

    ''' <summary>
    ''' Independent mode setting, saved in the settings file.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IndependentMode() As Boolean
      Get
        Return Settings.IndependentMode
      End Get
      Set(ByVal value As Boolean)
        Settings.IndependentMode = value
        ' Like most setting setters, this one writes the whole settings file at once, so each
        ' assignment costs a file write.
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Enable and disable program to program connection.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Enabled() As Boolean
      Get
        Return Settings.Enabled
      End Get
      Set(ByVal value As Boolean)
        ' Turning the link on opens the debug window first, when debugging is on and no window
        ' exists, so that the "Connection Initiated" line and every later line have somewhere to
        ' go.
        If value Then
          If ShowDebug Then
            If DebugOutput Is Nothing Then
              DebugOutput = New frmDebug
              DebugOutput.Show()
              DebugOutput.PostDebug("Connection Initiated")
            End If
          End If
          Connect()
        Else
          ' Turning off only disconnects a link that is up. The timer is stopped below in either
          ' case, and the False value is still saved.
          If Not Client Is Nothing Then
            If Client.Connected() Then
              If Not DebugOutput Is Nothing Then
                DebugOutput.PostDebug("Disconnect Initiated")
              End If
              Disconnet()
            End If
          End If
        End If

        If (value = False) Then
          RigPollTimer.Enabled = False
        End If

        ' The flag is stored after Connect has been called, so a connect error that makes
        ' ClinetDisconnect set Settings.Enabled to False is overwritten here by True.
        Settings.Enabled = value
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Send mode setting, saved in the settings file.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SendMode() As Boolean
      Get
        Return Settings.SendMode
      End Get
      Set(ByVal value As Boolean)
        Settings.SendMode = value
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Monitors DX spots
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MonitorDXSpot() As Boolean
      Get
        Return Settings.MonitorDXSpot
      End Get
      Set(ByVal value As Boolean)
        Settings.MonitorDXSpot = value
        ' The relay request is sent to the logger before the setting is saved, through
        ' Client.SendData directly. It therefore needs a link that is already up to have any
        ' effect.
        DoMonitorDXSpots(value)
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Autotab setting, saved in the settings file.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AutoTab() As Boolean
      Get
        Return Settings.Autotab
      End Get
      Set(ByVal value As Boolean)
        Settings.Autotab = value
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Enables automatic logging of band-mode combination.
    '''  </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AutoBand() As Boolean
      Get
        Return Settings.AutoBand
      End Get
      Set(ByVal value As Boolean)
        Settings.AutoBand = value
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Suspend local logging setting, saved in the settings file.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SuspendLocalLogging() As Boolean
      Get
        Return Settings.SuspendLocalLogging
      End Get
      Set(ByVal value As Boolean)
        Settings.SuspendLocalLogging = value
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Used in program to program transmit.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CATTransmit() As Boolean
      Get
        Return Settings.CATTransmit
      End Get
      Set(ByVal value As Boolean)
        Settings.CATTransmit = value
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' This is used  to display if a report has been worked before.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ShowPreviouslyWorked() As Boolean
      Get
        Return Settings.ShowPreviouslyWorked
      End Get
      Set(ByVal value As Boolean)
        Settings.ShowPreviouslyWorked = value
        Settings.Save()
      End Set
    End Property
    Private mShowDebug As Boolean = False

    ''' <summary>
    ''' Update band and mode to what is in the log when band or mode is change in your program.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UpdateBandMode() As Boolean
      Get
        Return Settings.UpdateBandMode
      End Get
      Set(ByVal value As Boolean)
        Settings.UpdateBandMode = value
        Settings.Save()
      End Set
    End Property

    ''' <summary>
    ''' Show Host commands and responses to a debug window.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ShowDebug() As Boolean
      Get
        ' The getter rereads the setting each time, so mShowDebug only mirrors
        ' Settings.ShowDebugOutput and holds no state of its own.
        mShowDebug = Settings.ShowDebugOutput
        Return mShowDebug
      End Get
      Set(ByVal value As Boolean)
        mShowDebug = value
        Settings.ShowDebugOutput = mShowDebug
        Settings.Save()
      End Set
    End Property

    Private mDelay As Integer = 5
    Public Property Delay() As Integer
      Get
        ' The getter clamps the stored value to the range 1 to 10 but does not write the clamp
        ' back. For example, a stored 25 reads as 10, and 0 reads as 1.
        mDelay = Settings.Delay

        If mDelay > 10 Then
          mDelay = 10
        ElseIf mDelay < 1 Then
          mDelay = 1
        End If

        Return mDelay
      End Get
      Set(ByVal value As Integer)
        ' The setter stores the value unclamped; only the getter limits it. Client_onConnect
        ' multiplies the clamped value by 10000 to size each of its waits.
        mDelay = value
        Settings.Delay = mDelay
        Settings.Save()
      End Set
    End Property

    Private mHiliteDupe As Boolean
    ''' <summary>
    ''' Highlight dupe setting, saved in the settings file.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HighlightDupe() As Boolean
      Get
        ' As with ShowDebug, the backing field only mirrors the setting and is refreshed on each
        ' read.
        mHiliteDupe = Settings.HighLightDupe
        Return mHiliteDupe
      End Get
      Set(ByVal value As Boolean)
        mHiliteDupe = value
        Settings.HighLightDupe = mHiliteDupe
        Settings.Save()
      End Set
    End Property

    Public Sub New(appname As String)
      RigPollTimer.AutoReset = True
      RigPollTimer.Enabled = False
      ' ThisApp names the settings file. Example: appname "Foo" gives FENVIDEX_Foo.json in the
      ' FENVIDEXInterface folder under Public Documents, so each client program keeps its own
      ' settings.
      ThisApp = "FENVIDEX_" & appname
      ' Public Documents is used when the system reports a path for it; otherwise the personal
      ' documents folder takes its place. The "\FENVIDEXInterface\" part is added in both cases.
      UserDataFolder = If(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) = "", Environment.GetFolderPath(Environment.SpecialFolder.Personal), Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments)) & "\FENVIDEXInterface\"
      Dim laadpath As String

      'Create data directory if it does not exist.
      laadpath = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) & "\FENVIDEXInterface\"

      ' A FENVIDEXInterface folder under Common Program Files is moved, not copied, when Public
      ' Documents has none. If both folders exist, it is left where it is.
      If Directory.Exists(laadpath) And Not Directory.Exists(UserDataFolder) Then
        Directory.Move(laadpath, UserDataFolder)
      End If

      If Not Directory.Exists(UserDataFolder) Then
        Directory.CreateDirectory(UserDataFolder)
      End If

      ' Example: with appname "Foo" and Public Documents at C:\Users\Public\Documents,
      ' ConfigFileName becomes C:\Users\Public\Documents\FENVIDEXInterface\FENVIDEX_Foo.json.
      ConfigFileName = UserDataFolder & ThisApp & ".json"
      Settings = JsonSettings.Load(Of TSettings)(ConfigFileName)
    End Sub

    ''' <summary>
    ''' Callsign readback setting.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CallSignReadback() As Boolean
      Get
        Return Settings.CallSignReadback
      End Get
      Set(value As Boolean)
        ' Unlike the other setting setters, this one does not call Save, so the value reaches the
        ' file only when a later setter saves.
        Settings.CallSignReadback = value
      End Set
    End Property


    ''' <summary>
    ''' This returns the first tag name after "&lt;CMD&gt;". For example,
    ''' "&lt;CMD&gt;&lt;PROGRAMRESPONSE&gt;&lt;PGM&gt;x&lt;/PGM&gt;&lt;/CMD&gt;" gives iStart 0,
    ''' which becomes 6 to skip "&lt;CMD&gt;&lt;", and iEnd 21, the first "&gt;" at or after index
    ''' 6. The substring (6, 15) is then "PROGRAMRESPONSE".
    ''' </summary>
    Private Function GetCurrentInstruction(ByVal currentRecord As String) As String
      If currentRecord.Length > 5 Then
        Dim iStart As Integer = currentRecord.ToUpper.IndexOf("<CMD>")
        ' The search for ">" starts at index 6, just past "<CMD><", so the result is right when
        ' the record begins with "<CMD><". The text keeps its original case, and the Select Case
        ' that uses it compares against upper-case names.
        Dim iEnd As Integer = currentRecord.ToUpper.IndexOf(">", 6)
        If iStart > -1 And iEnd > -1 Then
          iStart = iStart + 6
          Return currentRecord.Substring(iStart, iEnd - iStart)
        Else
          Return ""
        End If
      Else
        Return ""
      End If
    End Function


#Region "CONNECTION"
    ''' <summary>
    ''' Its OnConnect, OnDataArrival, OnDisconnect and OnError events drive the handlers in this
    ''' region. Dispose detaches OnDisconnect before closing the link.
    ''' </summary>
    Private WithEvents Client As New SocketClient

    Public Sub Connect()
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Connecting to:" & Host & " on port: " & Port.ToString)
      End If
      ' Clearing the receive buffer keeps a half-received record from an earlier link from being
      ' joined to the first reply on this one.
      mReceived = ""
      Client.Connect(Host, Port)
    End Sub

    Public Sub Disconnet()
      If Client.Connected() Then
        Client.Disconnect()
        ' Stops the poll as well, so no READBMF request is sent on a closed link.
        IsRigResponse = False
      End If
    End Sub

    ''' <summary>
    ''' Set in Client_onConnect and cleared in ClinetDisconnect; nothing in this class reads it.
    ''' </summary>
    Public isConnected As Boolean = False
    ''' <summary>
    ''' Sends the five startup requests in a fixed order: program, update state, rig enabled,
    ''' band/mode/frequency, then visible fields. Between requests it spins on Application.DoEvents
    ''' so other queued work runs. Status(True) is raised once all five have been sent, without
    ''' waiting for any reply.
    ''' </summary>
    Private Sub Client_onConnect(ByVal sNow As String) Handles Client.OnConnect
      Try
        isConnected = True
        Dim fondscount As Integer
        Dim data As String = ""

        If ShowDebug And Not DebugOutput Is Nothing Then
          DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- FENVIDEX Client Connected")
        End If
        ' PROGRAM goes first because its reply, handled in ParseProgramResponse, sets the program
        ' fields and sends the OPINFO request in turn.
        data = "<CMD><PROGRAM></CMD>" & vbCrLf
        SendData(data)
        ' Example: Delay 5 gives 50,000 passes of Application.DoEvents before the next request.
        ' Because the getter clamps Delay, the count always lies between 10,000 and 100,000.
        fondscount = 10000 * Delay
        While (fondscount > 0)
          fondscount -= 1
          Application.DoEvents()
        End While

        data = "<CMD><SETUPDATESTATE><VALUE>TRUE</VALUE></CMD>"
        SendData(data)
        fondscount = 10000 * Delay
        While (fondscount > 0)
          fondscount -= 1
          Application.DoEvents()
        End While

        data = "<CMD><RIGENABLED></CMD>" & vbCrLf
        SendData(data)
        fondscount = 10000 * Delay
        While (fondscount > 0)
          fondscount -= 1
          Application.DoEvents()
        End While
        data = "<CMD><READBMF></CMD>" & vbCrLf
        SendData(data)
        fondscount = 10000 * Delay
        While (fondscount > 0)
          fondscount -= 1
          Application.DoEvents()
        End While

        data = "<CMD><VISIBLEFIELDS></CMD>"
        SendData(data & vbCrLf)
        fondscount = 10000 * Delay
        While (fondscount > 0)
          fondscount -= 1
          Application.DoEvents()
        End While

        If ShowDebug And Not DebugOutput Is Nothing Then
          DebugOutput.PostDebug("Status True")
        End If

        RaiseEvent Status(True)
      Catch ex As Exception
        ' Any failure during the startup sequence is written to the console and shown in a message
        ' box. The remaining requests are skipped and Status(True) is not raised.
        Console.WriteLine(ex.Message & vbCrLf & ex.StackTrace)
        MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
      End Try
    End Sub

    ''' <summary>
    ''' This is called only from Client_onData, never by the socket directly. _sData holds one
    ''' record, or for the three list replies a run of records of the same kind. NUL characters and
    ''' surrounding white space are removed before the instruction is read.
    ''' </summary>
    Private Sub Client_onDataArrival(ByVal _sData As String, ByVal iTotalBytes As Integer, ByVal sNow As String)
      Dim sData As String = _sData.Replace(Chr(0), "").Trim
      Dim inner As String = GetCurrentInstruction(sData)

      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Data received: " & inner & " <-- " & sData)
      End If

      ' Each known instruction is parsed on a new thread, so replies may be handled, and their
      ' events raised, in a different order from their arrival. An instruction with no Case here
      ' is ignored.
      Select Case inner
        Case "READRESPONSE"
          Dim t As New Thread(AddressOf ParseReaderResponse)
          t.Start(sData)
        Case "ENTERRESPONSE"
          Dim t As New Thread(AddressOf ParseEnterResponse)
          t.Start(sData)
        Case "SETUPDATESTATERESPONSE"
          Dim t As New Thread(AddressOf ParseSetUpdateStateResponse)
          t.Start(sData)
        Case "READBMFRESPONSE"
          Dim t As New Thread(AddressOf ParseReadBMFResponse)
          t.Start(sData)
        Case "RIGRESPONSE"
          Dim t As New Thread(AddressOf ParseRigRespons)
          t.Start(sData)
        Case "DUPECHECKRESPONSE"
          Dim t As New Thread(AddressOf ParseDupeCheckResponse)
          t.Start(sData)
        Case "NEXTSERIALNUMBERRESPONSE"
          Dim t As New Thread(AddressOf ParseNextSerialNumberResponse)
          t.Start(sData)
        Case "PROGRAMRESPONSE"
          Dim t As New Thread(AddressOf ParseProgramResponse)
          t.Start(sData)
        Case "QSOCOUNTRESPONSE"
          Dim t As New Thread(AddressOf ParseQSOCountResponse)
          t.Start(sData)
        Case "OPINFORESPONSE"
          Dim t As New Thread(AddressOf ParseOPInfoResponse)
          t.Start(sData)
        Case "DXSPOT"
          Dim t As New Thread(AddressOf ParseDXSpots)
          t.Start(sData)
        Case "SEARCHRESPONSE"
          Dim t As New Thread(AddressOf ParseSearchResponse)
          t.Start(sData)
        Case "ALLFIELDSRESPONSE"
          Dim t As New Thread(AddressOf ParseAllFields)
          t.Start(sData)
        Case "VISIBLEFIELDSRESPONSE"
          Dim t As New Thread(AddressOf ParseVisibelFields)
          t.Start(sData)
        ' ENTEREVENT carries no data and is raised at once, on the socket's calling thread, with
        ' no parser thread.
        Case "ENTEREVENT"
          RaiseEvent EnterEvent()
        Case "UPDATERESPONSE"
          Dim t As New Thread(AddressOf ParseCallTabEvent)
          t.Start(sData)
        Case "SEND"
          Dim t As New Thread(AddressOf ParseQTC)
          t.Start(sData)
      End Select
    End Sub

    ''' <summary>
    ''' This holds received text that does not yet end in "&lt;/CMD&gt;". Client_onData adds to it
    ''' and removes whole records; Connect clears it.
    ''' </summary>
    Private mReceived As String = ""

    ''' <summary>
    ''' The socket hands on what has arrived: part of a reply, or several replies at once. Each
    ''' whole reply goes to Client_onDataArrival by itself, except that a run of the replies that
    ''' come one record per item (visible fields, all fields, search results) goes as one; an
    ''' unfinished reply waits for its rest.
    ''' </summary>
    Private Sub Client_onData(ByVal sData As String, ByVal iTotalBytes As Integer, ByVal sNow As String) Handles Client.OnDataArrival
      ' Example: the buffer "<CMD><A></CMD><CMD><B></CMD><CMD><C" yields the records for A and B,
      ' and "<CMD><C" waits here for its end tag.
      mReceived &= sData
      Dim run As String = "", kind As String = ""
      ' The end tag is found without regard to case, and each record is cut to include its
      ' six-character "</CMD>".
      Dim e As Integer = mReceived.IndexOf("</CMD>", StringComparison.OrdinalIgnoreCase)
      Do While e >= 0
        Dim record As String = mReceived.Substring(0, e + 6)
        mReceived = mReceived.Substring(e + 6)
        Dim k As String = GetCurrentInstruction(record.Replace(Chr(0), "").Trim)
        ' The run is flushed when the next record differs in kind, or when it is not a list reply.
        ' Two READRESPONSE records in a row are therefore sent one at a time, while
        ' VISIBLEFIELDSRESPONSE records in a row are sent as one run.
        If run <> "" AndAlso (k <> kind OrElse Not {"VISIBLEFIELDSRESPONSE", "ALLFIELDSRESPONSE", "SEARCHRESPONSE"}.Contains(k)) Then
          Client_onDataArrival(run, run.Length, sNow)
          run = ""
        End If
        run &= record
        kind = k
        e = mReceived.IndexOf("</CMD>", StringComparison.OrdinalIgnoreCase)
      Loop
      ' The run is local to each call, so a list that arrives over two socket reads is sent as two
      ' runs. Its event then fires once for each run.
      If run <> "" Then Client_onDataArrival(run, run.Length, sNow)
    End Sub

    ''' <summary>
    ''' Handles UPDATERESPONSE. Only an update of the TXTENTRYCALL control raises CallTabEvent, with
    ''' the new VALUE; updates to any other control are dropped.
    ''' </summary>
    Private Sub ParseCallTabEvent(ByVal sData As String)
      If ParseFieldInXMLRecord(sData, "CONTROL") = "TXTENTRYCALL" Then
        '1
        If ShowDebug And Not DebugOutput Is Nothing Then
          DebugOutput.PostDebug("Parse Tab Event")
        End If
        '2
        Dim value As String = ParseFieldInXMLRecord(sData, "Value")


        '4
        RaiseEvent CallTabEvent(value)
      End If

    End Sub


    ''' <summary>
    ''' Handles SEND, passing the VALUE text unchanged to SendQTC; a missing VALUE gives "".
    ''' </summary>
    Private Sub ParseQTC(ByVal sData As String)
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug("Parse QTC")
      End If


      '2
      Dim msg As String = ParseFieldInXMLRecord(sData, "VALUE")

      '3

      '4
      RaiseEvent SendQTC(msg)
    End Sub

    ''' <summary>
    ''' Receives a run of VISIBLEFIELDSRESPONSE records. It maps each CONTROL name to its display
    ''' label through the matching positions of Fields and FieldLabels, rebuilds mVisibleFields and
    ''' updates HasSerialNumber before raising VisibleFields.
    ''' </summary>
    Private Sub ParseVisibelFields(ByVal sData As String)

      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Visible Fields")
      End If
      ' Example: "<CMD><VISIBLEFIELDSRESPONSE><CONTROL>X</CONTROL></CMD>" becomes
      ' "~<CONTROL>X</CONTROL>>". The left-over ">" from "</CMD" is harmless to tag parsing, and
      ' Substring(1) drops the leading "~" so that splitting on "~" gives no empty first record.
      sData = sData.Replace("<CMD>", "") _
                       .Replace("</CMD", "") _
                       .Replace("<VISIBLEFIELDSRESPONSE>", "~") _
                       .Replace(vbCrLf, "").Replace(vbLf, "").Replace(vbCr, "").Substring(1)

      '2
      Dim LogSCR() As String = sData.Split("~")
      ' A new list replaces the old one on each run, so a list that came in two runs ends up
      ' holding only the second run's fields.
      mVisibleFields = New List(Of String)

      Dim errorTracking As String = "NULL"
      Try
        For Each recordforlog As String In LogSCR
          errorTracking = recordforlog


          Dim FieldLabel As String = ParseFieldInXMLRecord(recordforlog, "CONTROL")
          ' The lookup ignores case, but the control name is stored below as it was received.
          ' CheckForSN's exact Contains test therefore matches only when the logger sends
          ' "TXTENTRYSERIALNOR" in upper case.
          Dim ilookup As Integer = GetCaseInvariantIndex(Fields, FieldLabel)
          If (ilookup >= 0) Then
            Dim ctlLbl As String = FieldLabels(ilookup)
            ' A control that is not in Fields gets -1 from the lookup and is left out, so the list
            ' holds only controls this class has a label for.
            Dim ctlValue As String = FieldLabel & "," & ctlLbl
            mVisibleFields.Add(ctlValue)
          End If

        Next
      Catch ex As Exception
        ' The record that failed is reported to the debug window when there is one, and otherwise
        ' in a message box.
        If ShowDebug And Not DebugOutput Is Nothing Then
          DebugOutput.PostDebug(ex.Message & vbCrLf & errorTracking)
        Else
          MessageBox.Show(ex.Message & vbCrLf & errorTracking)
        End If

      End Try


      '3

      ' CheckForSN runs before the event, so VisibleFields handlers read HasSerialNumber for these
      ' fields. If a record throws in the loop, the fields gathered before it are still raised.
      CheckForSN()
      '4
      RaiseEvent VisibleFields(mVisibleFields)
    End Sub

    ''' <summary>
    ''' Lower-cases a copy of the list and the search item and returns the first matching position,
    ''' or -1. Example: "txtentrycall" against Fields gives 5.
    ''' </summary>
    Private Function GetCaseInvariantIndex(ItemList As String(), searchItem As String) As Integer
      Dim itemlist2 As New List(Of String)
      For Each item As String In ItemList
        itemlist2.Add(item.ToLower)
      Next
      Return itemlist2.IndexOf(searchItem.ToLower)
    End Function

    ''' <summary>
    ''' Collects CONTROL to VALUE pairs from a run of ALLFIELDSRESPONSE records into a Hashtable,
    ''' split on "~" the same way as in ParseVisibelFields.
    ''' </summary>
    Private Sub ParseAllFields(ByVal sData As String)
      'The message is sent to the calling program in a hash table.

      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse ALl Fields")
      End If


      '2
      sData = sData _
                     .Replace("<CMD>", "") _
                     .Replace("</CMD", "") _
                     .Replace("<ALLFIELDSRESPONSE>", "~") _
                     .Replace(vbCrLf, "").Replace(vbLf, "").Replace(vbCr, "").Substring(1)
      ' Hashtable.Add throws on a CONTROL name that is already present. The Catch then reports
      ' that record, and AllFields is not raised at all for this run.
      Dim LogSCR() As String = sData.Split("~")
      Dim h As New Hashtable

      Dim errInst As String = ""
      Dim errVal As String = ""
      Try
        For Each s As String In LogSCR
          Dim inst As String = ParseFieldInXMLRecord(s, "CONTROL")
          errInst = inst

          Dim value As String = ParseFieldInXMLRecord(s, "VALUE")
          errVal = value

          h.Add(inst, value)

        Next
        '4
        RaiseEvent AllFields(h)
      Catch ex As Exception
        If ShowDebug And Not DebugOutput Is Nothing Then
          DebugOutput.PostDebug(ex.Message & vbCrLf & "Insruction: " & errInst & vbCrLf & "Value: " & errVal)
        Else
          MessageBox.Show(ex.Message & vbCrLf & "Insruction: " & errInst & vbCrLf & "Value: " & errVal)
        End If

      End Try

    End Sub

    Private Sub ParseSearchResponse(ByVal sData As String)
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Search response")
      End If

      '2
      Dim arr() As String = sData.Replace("</CMD>", "</CMD>" & vbLf).Split(vbLf)
      ' Each piece keeps its own "</CMD>" because the Replace puts the line feed after it. The
      ' empty piece after the last line feed has no "CMD" and is skipped.
      Dim slst As New List(Of StruSearch)

      Dim currentitem As StruSearch
      For Each item As String In arr
        ' Every piece that contains "CMD" becomes a result, including one whose tags are all
        ' missing; such a piece gives a StruSearch of empty strings.
        If item.Contains("CMD") Then
          currentitem = New StruSearch
          currentitem.band = ParseFieldInXMLRecord(item, "BAND")
          currentitem.callsign = ParseFieldInXMLRecord(item, "CALL")
          currentitem.date = ParseFieldInXMLRecord(item, "DATE")
          currentitem.mode = ParseFieldInXMLRecord(item, "MODE")
          ' The MODE and MODETST tags do not clash, because the search includes the closing ">",
          ' so "<MODE>" never matches inside "<MODETST>".
          currentitem.modetst = ParseFieldInXMLRecord(item, "MODETST")
          currentitem.time = ParseFieldInXMLRecord(item, "TIMEON")

          slst.Add(currentitem)
        End If
      Next

      '3

      '4
      RaiseEvent SearchResponse(slst)
    End Sub

    ''' <summary>
    ''' Builds one spot from a DXSPOT record. A spot arrives only after RELAYDXSPOTS TRUE has been
    ''' sent by setting MonitorDXSpot.
    ''' </summary>
    Private Sub ParseDXSpots(ByVal sData As String)
      Dim retDXSpot As StruDXSpot

      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse DX Spots")
      End If

      '2
      retDXSpot.Band = ParseFieldInXMLRecord(sData, "BAND")
      retDXSpot.Call = ParseFieldInXMLRecord(sData, "CALL")
      retDXSpot.Country = ParseFieldInXMLRecord(sData, "COUNTRY")
      retDXSpot.Frequency = ParseFieldInXMLRecord(sData, "FREQ")
      retDXSpot.LOTW = ParseFieldInXMLRecord(sData, "LOTW")
      retDXSpot.Mode = ParseFieldInXMLRecord(sData, "MODE")
      retDXSpot.Multi = ParseFieldInXMLRecord(sData, "MULT")
      retDXSpot.Prefix = ParseFieldInXMLRecord(sData, "PFX")
      retDXSpot.Time = ParseFieldInXMLRecord(sData, "TIME")

      '3

      '4
      RaiseEvent DXSpot(retDXSpot)
    End Sub

    ''' <summary>
    ''' Overwrites the shared opInfo field before raising the event. IsDX and any later reader then
    ''' see the newest operator data.
    ''' </summary>
    Private Sub ParseOPInfoResponse(ByVal sData As String)

      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse OP Info")
      End If

      '2
      opInfo.Callsign = ParseFieldInXMLRecord(sData, "CALL")
      opInfo.Continent = ParseFieldInXMLRecord(sData, "CONT")
      opInfo.Country = ParseFieldInXMLRecord(sData, "COUNTRY")
      opInfo.County = ParseFieldInXMLRecord(sData, "CNTY")
      opInfo.CQZ = ParseFieldInXMLRecord(sData, "CQZ")
      opInfo.ITUZ = ParseFieldInXMLRecord(sData, "ITUZ")
      opInfo.Latitude = ParseFieldInXMLRecord(sData, "LAT")
      opInfo.Longitude = ParseFieldInXMLRecord(sData, "LONG")
      opInfo.Name = ParseFieldInXMLRecord(sData, "NAME")
      opInfo.opClass = ParseFieldInXMLRecord(sData, "CLASS")
      opInfo.Section = ParseFieldInXMLRecord(sData, "SECTION")
      opInfo.State = ParseFieldInXMLRecord(sData, "STATE")
      ' The event gets a copy of the structure, so handler changes to it do not reach opInfo.
      RaiseEvent OperatorInfo(opInfo)
    End Sub

    Private Sub ParseQSOCountResponse(ByVal sData As String)
      ' Integer.Parse needs a whole number in VALUE. Unlike ParseNextSerialNumberResponse, an
      ' empty VALUE is not skipped here.
      Dim cnt As Integer
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse QSO Count Response")
      End If


      '2
      cnt = Integer.Parse(ParseFieldInXMLRecord(sData, "VALUE"))

      '3

      '4
      RaiseEvent QSOCount(cnt)
    End Sub

    ''' <summary>
    ''' Records the logger's program name, its contest type, its version and its API version. It
    ''' then asks for operator info, and only after that request raises APIVersion.
    ''' </summary>
    Private Sub ParseProgramResponse(ByVal sData As String)
      Try
        '1 
        If ShowDebug And Not DebugOutput Is Nothing Then
          DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Program  Response")
        End If

        '2
        mProgramName = ParseFieldInXMLRecord(sData, "PGM")
        ' The contest type is worked out from the free-text program name; see ParseProgramName for
        ' the matching order.
        mCurrentProgram = ParseProgramName(mProgramName)

        mProgramVersion = ParseFieldInXMLRecord(sData, "VER")
        mAPI = ParseFieldInXMLRecord(sData, "APIVER")


        ' Sent on this parser thread, so OPINFORESPONSE can arrive before or after APIVersion
        ' handlers run.
        GetOperatorInfo()

        '3

        '4
        RaiseEvent APIVersion(mAPI, mProgramName, mProgramVersion)
      Catch ex As Exception
        ' A failure only reaches the console. APIVersion is then not raised, and fields set before
        ' the failure keep their new values.
        Console.WriteLine(ex.Message)
      End Try

    End Sub

    ''' <summary>
    ''' Matches a lower-cased program name against fixed phrases, in order. Example: "ARRL 10 Meter
    ''' Contest" becomes "arrl 10 meter contest", which hits the first test and gives ARRL10Meter.
    ''' </summary>
    Private Function ParseProgramName(name As String) As EnuContestName
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Program Name")
      End If
      Dim ret As EnuContestName

      ' Lower-casing lets each phrase below be written in lower case and match any capitalisation
      ' from the logger.
      Dim n As String = name.ToLower


      ' Tests run in order and the first match wins. IsStateQSOParty is tested before the later
      ' patterns. So a name whose second word is in QSOPartyNames becomes StateQSOParty even when
      ' a later pattern also occurs in it, except for the NCJ North American names. A name that
      ' matches nothing maps to AmateurContestLog, never to None.
      If n.Contains("arrl 10 meter") Then
        ret = EnuContestName.ARRL10Meter
      ElseIf n.Contains("arrl 160 meter") Then
        ret = EnuContestName.ARRL160Meter
      ElseIf n.Contains("arrl rtty") Then
        ret = EnuContestName.ARRLRTTY
      ElseIf n.Contains("asian dx") Then
        ret = EnuContestName.AsianDX
      ElseIf n.Contains("cq 160 meter") Then
        ret = EnuContestName.CQ160Meter
      ElseIf n.Contains("cq world wide") Then
        ret = EnuContestName.CQWW
      ElseIf n.Contains("cq wpx") Then
        ret = EnuContestName.CQWPX
      ElseIf n.Contains("arrl field day") Then
        ret = EnuContestName.FieldDay
      ElseIf n.Contains("fists") Then
        ret = EnuContestName.FISTS
      ElseIf n.Contains("iaru hf") Then
        ret = EnuContestName.IARUHF
      ElseIf n.Contains("italian") Then
        ret = EnuContestName.ItalianIntDX
      ElseIf n.Contains("africa") Then
        ret = EnuContestName.AfricaIntDX
      ElseIf n.Contains("naqp") Then
        ret = EnuContestName.NAQP
      ElseIf n.Contains("na sprint") Then
        ret = EnuContestName.NASprint
      ElseIf n.Contains("oceania") Then
        ret = EnuContestName.OceaniaDX
      ElseIf n.Contains("qrp arci") Then
        ret = EnuContestName.QRPARCI
      ElseIf n.Contains("rac contest") Then
        ret = EnuContestName.RAC
      ElseIf Not n.Contains("ncj north american") AndAlso IsStateQSOParty(n) Then
        ret = EnuContestName.StateQSOParty
      ElseIf n.Contains("stew perry") Then
        ret = EnuContestName.StewPerry
      ElseIf n.Contains("sweepstakes") Then
        ret = EnuContestName.Sweepstakes
      ElseIf n.Contains("ten ten") Then
        ret = EnuContestName.TenTen
      ElseIf n.Contains("vhf contest") Then
        ret = EnuContestName.VHFContest
      ElseIf n.Contains("winter field day") Then
        ret = EnuContestName.WinterFieldDay
      ElseIf n.Contains("europe dx") Then
        ret = EnuContestName.WorkedAllEuropeDX
      ElseIf n.Contains("cq ww dx rtty") Then
        ret = EnuContestName.CQWWDXRTTY
      ElseIf n.Contains("school club roundup") Then
        ret = EnuContestName.SchoolRoundup
      ElseIf n.Contains("ncj north american sprint") Then
        ret = EnuContestName.NCJSprint
      ElseIf n.Contains("ncj north american qso") Then
        ret = EnuContestName.NCJQSOParty
      ElseIf n.Contains("kids day") Then
        ret = EnuContestName.KidsDay
      ElseIf n.Contains("rookie") Then
        ret = EnuContestName.RookieRoundup
      Else
        ret = EnuContestName.AmateurContestLog
      End If


      Return ret
    End Function

    Private Function IsStateQSOParty(pgm As String) As Boolean
      ' Only the second space-separated word is tested. A name with no space, including "", has no
      ' second word and is not treated as a state QSO party.
      Dim words As String() = pgm.Split(" "c)
      Dim second As String = If(words.Length > 1, words(1), "")
      ' Example: "ARRL Texas QSO Party" splits into "arrl", "texas" and so on. The second word
      ' "texas" is in the list, so the result is True.
      If QSOPartyNames.Contains(second) Then
        Return True
      Else
        Return False
      End If
    End Function

    ''' <summary>
    ''' NEXTSERIALNUMBERRESPONSE with an empty VALUE raises nothing. Any other value must be a whole
    ''' number for Integer.Parse.
    ''' </summary>
    Private Sub ParseNextSerialNumberResponse(ByVal sData As String)
      Dim nextserial As Integer
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Next Serial Number response")
      End If

      '2
      Dim tempo As String = ParseFieldInXMLRecord(sData, "VALUE")
      If tempo <> "" Then
        nextserial = Integer.Parse(tempo)

        '3

        '4
        RaiseEvent NextSeriallNumber(nextserial)
      End If
    End Sub

    Private Sub ParseDupeCheckResponse(ByVal sData As String)
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Dupe Check Response")
      End If

      '2
      Dim callsign As String = ParseFieldInXMLRecord(sData, "CALL")
      Dim value As String = ParseFieldInXMLRecord(sData, "VALUE")
      ' Any text in VALUE counts as a dupe and is passed on as DupeResponse; an empty or missing
      ' VALUE means not a dupe.
      Dim isdupe As Boolean = value.Length > 0
      '3

      '4
      RaiseEvent DupeCheckReturn(callsign, value, isdupe)
    End Sub

    ''' <summary>
    ''' The RIG text is stored first so that RigName already holds it when RigResponse handlers run.
    ''' </summary>
    Private Sub ParseRigRespons(ByVal sData As String)
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Rig Response")
      End If
      '2
      Dim rig As String = ParseFieldInXMLRecord(sData, "RIG")
      mRigName = rig
      '3

      '4
      RaiseEvent RigResponse(rig)
    End Sub

    ''' <summary>
    ''' Handles replies to READBMF, from the startup sequence, ReadRig or the poll timer. It updates
    ''' the cached band, mode and frequency and decides whether polling continues.
    ''' </summary>
    Private Sub ParseReadBMFResponse(ByVal sData As String)

      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Band,Mode,Freq Response")
      End If

      '2
      Dim band As String = ParseFieldInXMLRecord(sData, "BAND")
      Dim Mode As String = ParseFieldInXMLRecord(sData, "MODE")
      Dim contestmode As String = ParseFieldInXMLRecord(sData, "MODETEST")
      Dim freq As String = ParseFieldInXMLRecord(sData, "FREQ")
      Try

        ' The frequency is parsed in en-US culture, so the decimal mark is always ".". Example:
        ' "14.025" is above zero, so polling stays on; "0" turns it off.
        If Double.Parse(freq, Globalization.CultureInfo.CreateSpecificCulture("en-US")) > 0 Then
          IsRigResponse = True
        Else
          IsRigResponse = False
        End If
        ' The cache is updated only after the parse succeeds. An empty or unreadable FREQ throws
        ' above and leaves the old values, the poll state and the event untouched.
        currentBand = band
        currentMode = Mode
        currentContestMode = contestmode
        currentFreq = freq
        '4
        RaiseEvent BandModeFreq(band, Mode, contestmode, freq)
      Catch ex As Exception
        ' The four raw values are gathered so that the debug window shows what failed to parse;
        ' with no debug window the failure is silent.
        Dim tekst As String = "Band: " & band & vbCrLf
        tekst = tekst & "Mode: " & Mode & vbCrLf
        tekst = tekst & "ContestMode: " & contestmode & vbCrLf
        tekst = tekst & "Freq : " & freq
        If ShowDebug And Not DebugOutput Is Nothing Then
          DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- " & ex.Message & vbCrLf & ex.StackTrace & vbCrLf & tekst)
        End If
      End Try
    End Sub

    ''' <summary>
    ''' The reported state is True only when VALUE equals "TRUE"; anything else, including a missing
    ''' VALUE, gives False.
    ''' </summary>
    Private Sub ParseSetUpdateStateResponse(ByVal sData As String)
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Set update State Response")
      End If

      '2
      Dim state As Boolean = (ParseFieldInXMLRecord(sData, "VALUE") = "TRUE")

      '3

      '4
      RaiseEvent UpdateState(state)
    End Sub

    ''' <summary>
    ''' Integer.Parse needs a whole number in VALUE; an empty or missing VALUE throws here.
    ''' </summary>
    Private Sub ParseEnterResponse(ByVal sData As String)
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Enter Response")
      End If
      '2
      Dim count As Integer = Integer.Parse(ParseFieldInXMLRecord(sData, "VALUE"))


      '3

      '4
      RaiseEvent EnterResponse(count)
    End Sub

    ''' <summary>
    ''' Handles READRESPONSE; CONTROL and VALUE are passed on as they were received, and a missing
    ''' tag gives "".
    ''' </summary>
    Private Sub ParseReaderResponse(ByVal sData As String)
      '1
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Parse Reader Response")
      End If

      '2
      'value contains the value of the Control from the read
      Dim value As String = ParseFieldInXMLRecord(sData, "VALUE")


      'The lable or form control of the currently read NOT the call
      Dim ctl As String = ParseFieldInXMLRecord(sData, "CONTROL")


      '3

      '4
      RaiseEvent ReaderResponse(ctl, value)
    End Sub

    'Handles the disconnect of the connection
    Private Sub Client_onDisconnect(ByVal sNow As String) Handles Client.OnDisconnect
      ' The cleanup runs on its own thread, so Status(False) is raised off the socket's thread.
      Dim disconnectThread As Thread = New Thread(AddressOf ClinetDisconnect)
      disconnectThread.Start()
    End Sub

    ''' <summary>
    ''' Resets everything learned from the logger. It is called on a disconnect and, directly, on a
    ''' socket error.
    ''' </summary>
    Private Sub ClinetDisconnect()
      ' The in-memory setting is cleared without Save, so Enabled reads False now, while the file
      ' keeps its last saved value.
      Settings.Enabled = False
      ' With no logger there is nothing to poll.
      IsRigResponse = False

      ' Program fields go back to None and "", so that ProgramName and API show no stale logger
      ' after the link drops.
      mCurrentProgram = EnuContestName.None
      mProgramName = ""
      mProgramVersion = ""
      mAPI = ""

      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- FENVIDEX is disconnected")
      End If

      isConnected = False
      RaiseEvent Status(False)
    End Sub


    ''' <summary>
    ''' Unlike a normal disconnect, the cleanup here runs on the error's own thread, and it finishes
    ''' before SocketError is raised.
    ''' </summary>
    Private Sub Client_onError(ByVal sDescription As String, ByVal iNumber As Integer, ByVal sNow As String) Handles Client.OnError
      Settings.Enabled = False

      ClinetDisconnect()

      Console.WriteLine(sDescription)
      RaiseEvent SocketError(sDescription)
    End Sub

#End Region


#Region "XML Parsing Function"
    ''' <summary>
    ''' Parses the value of the XML tag in fieldtag from the returned API string.
    ''' </summary>
    ''' <param name="record">Returend API string</param>
    ''' <param name="fieldtag">the XML tag parsed for</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ParseFieldInXMLRecord(ByVal record As String, ByVal fieldtag As String) As String
      ' Returns the text between the first start tag and the first end tag, without regard to case
      ' in the tags; the value keeps its case. Example: "<VALUE>42</VALUE>" with fieldtag "value"
      ' gives "42".
      Dim StartTag As String = "<" & fieldtag.ToUpper & ">"
      Dim EndTag As String = "</" & fieldtag.ToUpper & ">"

      ' Only the first occurrence of each tag is used, so in a run of several records this reads
      ' the first record. The list parsers split runs before calling it.
      Dim istart As Integer = record.ToUpper.IndexOf(StartTag) + StartTag.Length
      Dim iend As Integer = record.ToUpper.IndexOf(EndTag)

      ' When the end tag is missing, iend is -1 and the result is "", which is how every absent
      ' field becomes "".
      If istart > -1 And iend > -1 Then
        Return record.Substring(istart, iend - istart)
      Else
        Return ""
      End If
    End Function
    ''' <summary>
    ''' Nothing or "" gives "", so SearchLog leaves out empty search fields entirely. Example:
    ''' ("band", "20M") gives "&lt;BAND&gt;20M&lt;/BAND&gt;".
    ''' </summary>
    Private Function CreateFieldForXMLRecord(ByVal fieldtag As String, ByVal value As String) As String
      If Not value Is Nothing Then
        If value.Length > 0 Then
          Dim StartTag As String = "<" & fieldtag.ToUpper & ">"
          Dim EndTag As String = "</" & fieldtag.ToUpper & ">"
          Return StartTag & value & EndTag
        Else
          Return ""
        End If
      Else
        Return ""
      End If
    End Function

#End Region

    ''' <summary>
    ''' Sets the individual logging field to the value in the program.
    ''' </summary>
    ''' <param name="Field"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub UpdateLogField(ByVal Field As EnuFields, ByVal value As String)
      ' A Nothing value sends nothing. Only CR-LF pairs are removed from the value; a lone CR or
      ' LF is sent as it is.
      If Not value Is Nothing Then
        ' The enum value indexes Fields. Example: EnuFields.Band (4) sends CONTROL TXTENTRYBAND.
        Dim data As String = "<CMD><UPDATE><CONTROL>" & Fields(Field) & "</CONTROL><VALUE>" & value.Replace(vbCrLf, "") & "</VALUE></CMD>" & vbCrLf
        SendData(data)
      End If
    End Sub

    ''' <summary>
    ''' Sets the individual logging field to the value in the program.
    ''' </summary>
    ''' <param name="Field"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub UpdateLogField(ByVal Field As String, ByVal value As String)
      ' The control name is sent as given, with no check against Fields, so any control the logger
      ' knows can be set.
      If Not value Is Nothing Then
        Dim data As String = "<CMD><UPDATE><CONTROL>" & Field & "</CONTROL><VALUE>" & value.Replace(vbCrLf, "") & "</VALUE></CMD>" & vbCrLf
        SendData(data)
      End If
    End Sub

    ''' <summary>
    ''' Sets the individual logging field to the value in the program.
    ''' </summary>
    ''' <param name="Field"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub UpdateOtherField(ByVal Field As String, ByVal value As String)
      ' Builds the same UPDATE record as UpdateLogField(String); it exists for the names in
      ' OtherFields.
      If Not value Is Nothing Then
        Dim data As String = "<CMD><UPDATE><CONTROL>" & Field & "</CONTROL><VALUE>" & value.Replace(vbCrLf, "") & "</VALUE></CMD>" & vbCrLf
        SendData(data)
      End If
    End Sub

    ''' <summary>
    ''' Clears the log software entry fields and make ready to to do a new entry after the a QSO is logged.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ActionClear()
      ' Every Action* method sends an ACTION record with a fixed VALUE; the logger's reply, if
      ' any, comes back through the matching Parse method.
      Dim data As String = "<CMD><ACTION><VALUE>CLEAR</VALUE></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Sends the enter action to the log.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ActionEnter()
      Dim data As String = "<CMD><ACTION><VALUE>ENTER</VALUE></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Sends the call tab action to the log.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ActionTab()
      Dim data As String = "<CMD><ACTION><VALUE>CALLTAB</VALUE></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Runs the dupe check in the log; the result comes back as a dupe check response.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ActionDupeCheck()
      Dim data As String = "<CMD><ACTION><VALUE>DUPECHECK</VALUE></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Same as action dupe check but callsign, band, and mode are passed by client program for comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DupeCheck(ByVal callsign As String, ByVal band As String, ByVal mode As String)
      ' Only the callsign is upper-cased; band and mode are sent as given. The reply is handled by
      ' ParseDupeCheckResponse.
      Dim data As String = "<CMD><DUPECHECK><CALL>" & callsign.ToUpper & "</CALL><BAND>" & band & "</BAND><MODE>" & mode & "</MODE></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Saves log field values
    ''' </summary>
    ''' <param name="field"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub AssignOtherFields(ByVal field As String, ByVal value As String)
      ' Here value is the key and field is what gets stored. Any key that is not listed is stored
      ' in DMC. Nothing is saved to the file.
      Select Case value
        Case "P070"
          Settings.P070 = field
        Case "EPC"
          Settings.EPC = field
        Case "TENTEN"
          Settings.TENTEN = field
        Case "VP"
          Settings.VP = field
        Case "30MDG"
          Settings.DMG30 = field
        ' This branch is the catch-all for every key outside the five listed ones.
        Case Else
          Settings.DMC = field
      End Select
    End Sub

    ''' <summary>
    ''' Fetches the last saved value of the field and returns the value.
    ''' </summary>
    ''' <param name="field"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FetchOtherFields(ByVal field As String) As String
      ' Keys match AssignOtherFields, and an unknown key also reads DMC, so assign and fetch agree
      ' for every key.
      Dim retF As String = ""
      Select Case field
        Case "P070"
          retF = Settings.P070
        Case "EPC"
          retF = Settings.EPC
        Case "TENTEN"
          retF = Settings.TENTEN
        Case "VP"
          retF = Settings.VP
        Case "30MDG"
          retF = Settings.DMG30
        Case Else
          retF = Settings.DMC
      End Select

      Return retF
    End Function

    ''' <summary>
    ''' Returns the key whose saved value matches the field. If none matches it returns "".
    ''' </summary>
    ''' <param name="field"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ParseOtherFields(ByVal field As String) As String
      Dim retF As String = ""
      ' Cases are tested in order, so if two keys hold the same field the earlier key wins.
      ' Example: P070 and DMC both holding "Other3" gives "P070". A field that no key holds gives
      ' "".
      Select Case field
        Case Settings.P070
          retF = "P070"
        Case Settings.EPC
          retF = "EPC"
        Case Settings.TENTEN
          retF = "TENTEN"
        Case Settings.VP
          retF = "VP"
        Case Settings.DMG30
          retF = "30MDG"
        Case Settings.DMC
          retF = "DMC"
      End Select

      Return retF
    End Function

    ''' <summary>
    ''' Also sent by ParseProgramResponse after each PROGRAMRESPONSE; the reply fills opInfo in
    ''' ParseOPInfoResponse.
    ''' </summary>
    Public Sub GetOperatorInfo()
      Dim data As String = "<CMD><OPINFO></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' TRUE asks the logger to relay spots, which then arrive as DXSPOT records; FALSE stops them.
    ''' </summary>
    Private Sub DoMonitorDXSpots(ByVal state As Boolean)
      Dim data As String = ""
      If state Then
        data = "<CMD><RELAYDXSPOTS><VALUE>TRUE</VALUE></CMD>" & vbCrLf
      Else
        data = "<CMD><RELAYDXSPOTS><VALUE>FALSE</VALUE></CMD>" & vbCrLf
      End If
      ' This is sent through Client.SendData directly, not the SendData wrapper, so it is never
      ' posted to the debug window.
      Client.SendData(data)
    End Sub


    ''' <summary>
    ''' Searches FENVIDEX database for a particular field and value and returns the following from all matches: Date, Time, Call, Band, MODE, Contest specific mode (CW, PH or equivelant depending on contest) 
    ''' </summary>
    ''' <param name="field"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SearchLog(ByVal field As String, ByVal value As String)
      ' Wraps a single field and value pair as a one-item list for the list form of SearchLog.
      Dim lst As New List(Of KeyValuePair(Of String, String))
      Dim item As New KeyValuePair(Of String, String)(field, value)
      lst.Add(item)
      SearchLog(lst)
    End Sub

    Public Sub SearchLog(ByVal fields As List(Of KeyValuePair(Of String, String)))
      Dim data As String = "<CMD><SEARCH>"


      For Each item As KeyValuePair(Of String, String) In fields
        Dim itemFieldTag As String = item.Key
        Dim itemValue As String = item.Value
        ' Each key becomes an upper-case tag around its value. Example: ("band", "20M") sends
        ' "<CMD><SEARCH><BAND>20M</BAND></CMD>". Results arrive in ParseSearchResponse.
        data = data & CreateFieldForXMLRecord(itemFieldTag, itemValue)
      Next
      data = data & "</CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Gives the cached frequency text from the last good READBMFRESPONSE; it makes no request of
    ''' its own.
    ''' </summary>
    Public Function GetFrequency() As String
      Return currentFreq
    End Function
    Public Function GetMode() As String
      Return currentMode
    End Function
    Public Function GetBand() As String
      Return currentBand
    End Function


    ''' <summary>
    ''' Requests all of the fields in the log. The data is returned in the ALLFIELDSRESPONSE response.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FetchFields()
      ' The reply is parsed by ParseAllFields into a Hashtable.
      Dim data As String = "<CMD><ALLFIELDS></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' The reply raises NextSeriallNumber, unless its VALUE is empty.
    ''' </summary>
    Public Sub GetNextSerialNumber()
      Dim data As String = "<CMD><NEXTSERIALNUMBER></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' For programs that transmit
    ''' </summary>
    ''' <param name="state"></param>
    ''' <remarks></remarks>
    Public Sub TXRX(ByVal state As Boolean)
      ' True sends RIGTX and False sends RIGRX; no reply is handled for either.
      Dim data As String = ""

      If state Then
        data = "<CMD><RIGTX></CMD>"
      Else
        data = "<CMD><RIGRX></CMD>"
      End If

      SendData(data & vbCrLf)
    End Sub

    ''' <summary>
    ''' Determines if the operator is in dx based on the operator information that has been requested already.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsDX() As Boolean
      ' Any Country other than "CANADA" or "USA", including the unset value before op info
      ' arrives, counts as DX.
      If opInfo.Country <> "CANADA" And opInfo.Country <> "USA" Then
        Return True
      Else
        Return False
      End If
    End Function

    Public Sub QTCHeader(ByVal msg As String)
      ' The message goes inside VALUE as it is, with no escaping, so text holding a tag such as
      ' "</VALUE>" changes the record.
      Dim data As String = "<CMD><RECEIVE><IDTAG>WAEHDR</IDTAG><VALUE>" & msg & "</VALUE></CMD>"
      SendData(data & vbCrLf)
    End Sub

    Public Sub QTCText(ByVal msg As String)
      Dim data As String = "<CMD><RECEIVE><IDTAG>WAEQTC</IDTAG><VALUE>" & msg & "</VALUE></CMD>"
      SendData(data & vbCrLf)
    End Sub

    Public Sub QTCText(ByVal msg As String, ByVal idx As Integer)
      ' Same as the one-argument form plus a QTCNO tag. Example: idx 3 adds "<QTCNO>3</QTCNO>".
      Dim data As String = "<CMD><RECEIVE><IDTAG>WAEQTC</IDTAG><VALUE>" & msg & "</VALUE><QTCNO>" & idx.ToString & "</QTCNO></CMD>"
      SendData(data & vbCrLf)
    End Sub

    ''' <summary>
    ''' Changes FENVIDEX band and mode
    ''' </summary>
    ''' <param name="band"></param>
    ''' <param name="mode"></param>
    ''' <remarks></remarks>
    Public Sub UpdateBM(ByVal band As String, ByVal mode As String)
      ' Band and mode are sent as given. The cached band and mode change only when a later
      ' READBMFRESPONSE reports them.
      Dim data As String = "<CMD><CHANGEBM><BAND>" & band & "</BAND><MODE>" & mode & "</MODE></CMD>"
      SendData(data & vbCrLf)
    End Sub


    ''' <summary>
    ''' Set FENVIDEX mode to mode.
    ''' </summary>
    ''' <param name="mode">Mode your radio is set in. Accepted modes are: CW, SSB, RTTY, and PH</param>
    ''' <remarks></remarks>
    Public Sub ChangeMode(ByVal mode As String)
      Dim data As String = "<CMD><CHANGEMODE><VALUE>" & mode & "</VALUE></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Update FENVIDEX frequency.
    ''' </summary>
    ''' <param name="freq">ZZZ.zzz</param>
    ''' <remarks></remarks>
    Public Sub UpdateFrequency(ByVal freq As String)
      ' SUPPRESSMODEDEFAULT TRUE goes with every frequency change; freq is sent as text, with no
      ' format check here.
      Dim data As String = "<CMD><CHANGEFREQ><VALUE>" & freq & "</VALUE><SUPPRESSMODEDEFAULT>TRUE</SUPPRESSMODEDEFAULT></CMD>"
      SendData(data & vbCrLf)
    End Sub

    ''' <summary>
    ''' Used to update frequency band and mode between program and FENVIDEX.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReadRig()
      ' This is the same request the poll timer sends each second, so calling it while polling
      ' adds one more READBMFRESPONSE.
      Dim data As String = "<CMD><READBMF></CMD>" & vbCrLf
      SendData(data)
    End Sub

    ''' <summary>
    ''' Always returns True once the request is handed to SendData; the fields themselves arrive
    ''' later through the VisibleFields event.
    ''' </summary>
    Public Function GetVisibleFields() As Boolean

      Dim data As String = "<CMD><VISIBLEFIELDS></CMD>"
      SendData(data & vbCrLf)
      Return True
    End Function

    Private Sub CheckForSN()
      ' This needs mVisibleFields to be built, and it is only called right after
      ' ParseVisibelFields builds it.
      mHasSerialNumber = mVisibleFields.Contains("TXTENTRYSERIALNOR,SerialNoR")
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Every outgoing request except the DX-spot relay goes through here, so the debug window shows
    ''' each one with a time stamp.
    ''' </summary>
    Private Sub SendData(ByVal data As String)
      If ShowDebug And Not DebugOutput Is Nothing Then
        DebugOutput.PostDebug(System.DateTime.Now.ToString("HH:mm:ss.ffff") & " -- Data Sent --> " & data)
      End If
      Client.SendData(data)
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Private disposedValue As Boolean = False

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      ' The flag makes a second Dispose call do nothing.
      If Not disposedValue Then
        If disposing Then
          ' The timer is stopped and disposed first, so no READBMF poll is sent while the link
          ' closes.
          RigPollTimer.Enabled = False
          RigPollTimer.Dispose()
          ' The link is closed with no Status event: the program that owns it is going away.
          RemoveHandler Client.OnDisconnect, AddressOf Client_onDisconnect
          ' Disconnet acts only while the socket is connected. Because the disconnect handler was
          ' removed above, ClinetDisconnect does not run for this close.
          Disconnet()
          If DebugOutput IsNot Nothing Then
            DebugOutput.Dispose()
          End If
        End If
        disposedValue = True
      End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
      ' SuppressFinalize is called because the cleanup has already run.
      Dispose(True)
      GC.SuppressFinalize(Me)
    End Sub
#End Region

    Private Sub DebugOutput_FormDisposing() Handles DebugOutput.FormDisposing
      ' Clearing the reference lets the Enabled setter open a new window next time, and stops
      ' PostDebug calls on a closed form.
      DebugOutput = Nothing
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread each second while IsRigResponse is True; the reply goes to
    ''' ParseReadBMFResponse.
    ''' </summary>
    Private Sub RigPollTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles RigPollTimer.Elapsed
      Dim readfreq As String = "<CMD><READBMF></CMD>" & vbCrLf
      SendData(readfreq)
    End Sub
  End Class

End Namespace
