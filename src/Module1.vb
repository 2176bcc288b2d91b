' Gathers the Win32 and native-library declarations, the settings shared by the application's
' forms, and the tray-icon helpers. The settings are module-level globals that forms read and
' write directly; for example, frmUnsupported sets ShowUnsupportedWarning from its check box and
' saves it when it closes. The three tray routines share one private NOTIFYICONDATA. AddToTray
' must run first, because it fills in the window handle, ID and icon that SetTrayTip and
' RemoveFromTray reuse to identify the same icon.
Option Strict Off
Option Explicit On
Module Module1
    ''' <summary>
    ''' Passed ByRef to Shell_NotifyIconA, so the fields follow that structure's order, and cbSize
    ''' is filled from Len of this structure.
    ''' </summary>
    Public Structure NOTIFYICONDATA
        Dim cbSize As Integer
        Dim hwnd As Integer
        Dim uID As Integer
        Dim uFlags As Integer
        Dim uCallbackMessage As Integer
        Dim hIcon As Integer
        ''' <summary>
        ''' ByValTStr stores the tip inline as a fixed 64-character buffer, so the marshaller cuts
        ''' longer tips to fit and adds the terminating null.
        ''' </summary>
        <VBFixedString(64), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Public szTip As String
    End Structure
    ''' <summary>
    ''' The caller supplies a pre-sized string buffer and its length in nSize; the return value is
    ''' the number of characters copied, which the caller uses to trim the buffer.
    ''' </summary>
    Public Declare Function GetModuleFileName Lib "kernel32" Alias "GetModuleFileNameA" (ByVal hModule As Integer, ByVal lpFileName As String, ByVal nSize As Integer) As Integer
    Public Const ERROR_SUCCESS As Long = 0
    ''' <summary>
    ''' Used as GetLocaleInfo's Locale argument, with the LOCALE_S* and LOCALE_I* values below as
    ''' the LCType selecting which field to return.
    ''' </summary>
    Public Const LOCALE_USER_DEFAULT As Integer = &H400
    Public Const LOCALE_ILANGUAGE As Integer = 1
    Public Const LOCALE_SLANGUAGE As Integer = 2
    Public Const LOCALE_SABBREVLANGNAME As Integer = 3
    Public Const LOCALE_SCOUNTRY As Integer = 6
    Public Const LOCALE_SABBREVCTRYNAME As Integer = 7
    Public Const LOCALE_SENGLANGUAGE As Integer = &H1001
    Public Const LOCALE_SENGCOUNTRY As Integer = &H1002
    Public Declare Function InitCommonControls Lib "comctl32.dll" () As Long
    Public Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer
    ''' <summary>
    ''' These entry points are bound by ordinal through the Alias strings rather than by exported
    ''' name.
    ''' </summary>
    Public Declare Function EncryptPassword Lib "xtifsbmt.dll" Alias "#1" (ByVal lpRawString As String, ByVal lpEncrytedString As String) As Short
    Public Declare Function GetDataFile Lib "xtifsbmt.dll" Alias "#2" (ByVal lpPrinterName As String, ByVal lpDataFileName As String) As Short
    Public Declare Sub SetupSockets Lib "xtifsbmt.dll" Alias "#3" ()
    Public Declare Sub ShutdownSockets Lib "xtifsbmt.dll" Alias "#4" ()
    ''' <summary>
    ''' Only the printer name is marshalled as a wide string; the other string arguments use the
    ''' ANSI default of Declare.
    ''' </summary>
    Public Declare Function SpoolJobandHeader Lib "xtifsbmt.dll" Alias "#5" (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPWStr)> ByVal lpPrinterName As String, ByVal lpFileName As String, ByVal lpTempFile As String, ByVal lpUEL As String, ByVal printMethod As String) As Boolean
    Public Declare Function SpoolJob Lib "xtifsbmt.dll" Alias "#6" (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPWStr)> ByVal lpPrinterName As String, ByVal lpFileName As String, ByVal printMethod As String) As Boolean
    ''' <summary>
    ''' Used with RESOURCETYPE_DISK, this shows the Windows dialog for connecting a network drive.
    ''' </summary>
    Public Declare Function WNetConnectionDialog Lib "mpr.dll" (ByVal hwnd As Integer, ByVal dwType As Integer) As Integer
    Public Const RESOURCETYPE_DISK As Integer = &H1
    Public Declare Function GetActiveWindow Lib "user32" () As Integer
    Public Declare Function GetTempFileName Lib "kernel32" Alias "GetTempFileNameA" (ByVal lpszPath As String, ByVal lpPrefixString As String, ByVal wUnique As Integer, ByVal lpTempFileName As String) As Integer
    Public Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
    ''' <summary>
    ''' nSize is both input and output: the buffer length going in, and the number of characters
    ''' written, including the null, coming out.
    ''' </summary>
    Public Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    ''' <summary>
    ''' Returns the number of characters copied, not counting the null, so callers can cut the
    ''' padded buffer down to the value.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Returns nDefault when the section or key is absent from the file.
    ''' </summary>
    Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function WinHelp Lib "user32" Alias "WinHelpA" (ByVal hwnd As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
    Public Const HELP_INDEX As Integer = &H3
    Public Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer
    Public Const WM_USER As Short = &H400s
    ''' <summary>
    ''' Works out to 0x400 + 1001 = 2025. Shell sends this message to the window passed in hwnd for
    ''' mouse activity on the icon.
    ''' </summary>
    Public Const TRAY_CALLBACK As Integer = WM_USER + 1001
    Public Const NIF_ICON As Short = &H2s
    Public Const NIF_TIP As Short = &H4s
    Public Const NIM_ADD As Short = &H0s
    Public Const NIF_MESSAGE As Short = &H1s
    Public Const NIM_MODIFY As Short = &H1s
    Public Const NIM_DELETE As Short = &H2s
    ''' <summary>
    ''' Holds the state shared by AddToTray, SetTrayTip and RemoveFromTray; its hwnd and uID
    ''' identify the icon on every later call.
    ''' </summary>
    Private TheData As NOTIFYICONDATA
    Public Declare Function Shell_NotifyIcon Lib "shell32.dll" Alias "Shell_NotifyIconA" (ByVal dwMessage As Integer, ByRef lpData As NOTIFYICONDATA) As Integer
    ''' <summary>
    ''' One IP printer, as dlgConfigPrinters stores it and frmSubmit lists it.
    ''' </summary>
    Public Structure ipPrinter
		Dim printerAddress As String
		Dim printerPort As String
		Dim printerQueue As String
		Dim printMode As String
		Dim printerFamily As String
		Dim printerFamilyIndex As Short
	End Structure
    Public HotFolder As String
    Public OutFolder As String
    Public DirPath As String
    ''' <summary>
    ''' The only string global here given an initial value; the others start as Nothing until set.
    ''' </summary>
    Public model As String = ""
    ''' <summary>
    ''' Set to True when frmUnsupported's "don't show" box is unchecked and False when it is
    ''' checked.
    ''' </summary>
    Public ShowUnsupportedWarning As Boolean
    Public IniFileName As String
    Public HelpFilePath As String
    Public AppExecutingPath As String

    Public Const GREAT_BRITAIN As String = "GBR"
    Public Const UNITED_STATES As String = "USA"

    ' Auto config
    Public Const AutoConfigEnabled As Boolean = True

    Public EnforceCompression As Boolean
    Public bSupportedModel As Boolean

    Public iPaperType As Short
    Public iPaperColor As Short
    Public iPaperTray As Short
    Public iPaperSize As Short

    '==========================================================================
    '
    ' METHOD:       AddToTray
    '
    ' PURPOSE:      Shell_NotifyIcon to deal with tray
    '
    ' PARAMETERS:   frm -   Form to be added to the tray
    '
    ' RETURNS:      None
    '
    '==========================================================================
    Public Sub AddToTray(ByRef frm As System.Windows.Forms.Form)

        ' The shell identifies the icon by uID together with hwnd, and the later modify and delete
        ' calls send these same values.
        TheData.uID = 0
        TheData.hwnd = frm.Handle.ToInt32
        TheData.cbSize = Len(TheData) 'VB IDE
        TheData.hIcon = frm.Icon.Handle.ToInt32

        ' The flags combine to NIF_ICON Or NIF_MESSAGE = 3. The tip is not set here, so SetTrayTip
        ' must be called to give the icon a tooltip.
        TheData.uFlags = NIF_ICON
        TheData.uCallbackMessage = TRAY_CALLBACK
        TheData.uFlags = TheData.uFlags Or NIF_MESSAGE
        TheData.cbSize = Len(TheData)
        ' The return value is ignored, so a failed add goes unreported.
        Shell_NotifyIcon(NIM_ADD, TheData)

    End Sub

    '==========================================================================
    '
    ' METHOD:       RemoveFromTray
    '
    ' PURPOSE:      Remove form from tray
    '
    ' PARAMETERS:   None
    '
    ' RETURNS:      None
    '
    '==========================================================================
    Public Sub RemoveFromTray()

        ' NIM_DELETE needs only hwnd and uID from TheData.
        TheData.uFlags = 0 'set uFlags to 0 to avoid E_INVALIDARG
        Shell_NotifyIcon(NIM_DELETE, TheData)

    End Sub

    '==========================================================================
    '
    ' METHOD:       SetTrayTip
    '
    ' PURPOSE:      Set the tooltip of the tray icon
    '   
    ' PARAMETERS:	tip -	Tip to be shown for the tray icon
    '			
    ' RETURNS:      None
    '
    '==========================================================================
    Public Sub SetTrayTip(ByRef tip As String)

        ' The added null ends the tip inside the fixed 64-character field.
        TheData.szTip = tip & vbNullChar
        ' Setting the flags to NIF_TIP alone means the modify call changes only the tooltip and
        ' leaves the icon and callback message as they are.
        TheData.uFlags = NIF_TIP
        Shell_NotifyIcon(NIM_MODIFY, TheData)

    End Sub

End Module
