Public Class mouse_click
    Inherits System.Windows.Forms.Form


#Region "WinAPI Declarations"
    ''' <summary>
    ''' Win32 declaration to find a window by its title
    ''' </summary>
    ''' <param name="lpClassName">pwszClass not needed here, so default to null</param>
    ''' <param name="lpWindowName">string to match to title bar of window</param>
    ''' <returns>a window handle or IntPtr.Zero if no match</returns>
    <System.Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Win32 declaration to make a window the foreground window
    ''' </summary>
    ''' <param name="hWnd">the window handle</param>
    ''' <returns>True if successful, False if not</returns>
    <System.Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' These take window handles as Integer. In this class they are called only from
    ''' IsActiveWindow.
    ''' </summary>
    Declare Function IsWindowVisible Lib "user32" (ByVal hwnd As Integer) As Boolean
    Declare Function GetWindow Lib "user32" (ByVal hwnd As Integer, ByVal wCmd As Integer) As Integer
    Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    Declare Function GetParent Lib "user32" (ByVal hwnd As Integer) As Integer
#End Region

    ''' <summary>
    ''' Every key reads its text by position in these arrays, while its image is fixed in
    ''' AssignKeys. Reordering an entry puts a different character under the same picture.
    ''' </summary>
    Dim RowOne() As String = {"১", "২", "৩", "৪", "৫", "৬", "৭", "৮", "৯", "০"}
    Dim RowTwo() As String = {"অ", "আ", "ই", "ঈ", "উ", "ঊ", "ঋ", "এ", "ঐ", "ও", "ঔ"}
    Dim RowThree() As String = {"ক", "খ", "গ", "ঘ", "ঙ", "চ", "ছ", "জ", "ঝ", "ঞ"}
    Dim RowFour() As String = {"ট", "ঠ", "ড", "ঢ", "ণ", "ত", "থ", "দ", "ধ", "ন"}
    Dim RowFive() As String = {"প", "ফ", "ব", "ভ", "ম", "য", "ৰ", "ল", "ৱ"}
    Dim RowSix() As String = {"শ", "ষ", "স", "হ", "ক্ষ", "ড়", "ঢ়", "য়", "্"}
    ''' <summary>
    ''' The last entry is the halant followed by ChrW(&amp;H200C), the zero width non-joiner. That
    ''' keeps the halant visible instead of joining it to the next consonant, unlike the bare halant
    ''' in RowSix(8).
    ''' </summary>
    Dim RowSeven() As String = {"ৎ", "ং", "ঃ", "ঁ", "°", "৺", "্ৰ", "্য", "ৰ্", "্" & ChrW(&H200C)}
    Dim RowEight() As String = {"া", "ি", "ী", "ু", "ূ", "ৃ", "ে", "ৈ", "ো", "ৌ", "।"}

    ''' <summary>
    ''' Each element is a full conjunct sequence of several code points. It is sent in one SendKeys
    ''' call, and none of these characters is a SendKeys control character.
    ''' </summary>
    Dim JRowZero() As String = {"ক্ত", "ক্ম", "ক্ল", "ক্ৰ", "ক্স", "গু"}
    Dim JRowOne() As String = {"গ্ধ", "গ্ন", "ঙ্ক", "ঙ্গ", "জ্জ", "জ্ঞ"}
    Dim JRowTwo() As String = {"ঞ্চ", "ঞ্ছ", "ঞ্জ", "ট্ট", "ণ্ট", "ণ্ঠ"}
    Dim JRowThree() As String = {"ণ্ড", "ত্ত", "ত্থ", "ত্ন", "ত্ব", "ত্ম"}
    Dim JRowFour() As String = {"ত্ৰু", "দ্ব", "দ্ধ", "দ্ভ", "ধ্ব", "ন্ত"}
    Dim JRowFive() As String = {"ন্দ", "ন্থ", "ন্ধ", "ন্ম", "প্ত", "প্ল"}
    Dim JRowSix() As String = {"ব্দ", "ব্ধ", "ম্ন", "ম্ব", "ম্ভ", "শু"}
    Dim JRowSeven() As String = {"শ্ন", "শ্ব", "শ্ম", "ষ্ক", "ষ্ট", "ষ্ঠ"}
    Dim JRowEight() As String = {"ষ্ণ", "ষ্প", "হৃ", "ষ্ম", "স্ক", "স্ত"}
    Dim JRowNine() As String = {"স্থ", "স্ন", "স্ব", "স্ম", "হ্ন", "হ্ম"}

    Dim JRowTen() As String = {"ক্ট", "ক্ক", "গ্ল", "গ্ম", "ঘ্ন", "চ্চ", "চ্ছ", "জ্জ্ব", "ণ্ঢ"}
    Dim JRowEleven() As String = {"ণ্ণ", "ণ্ব", "ত্ৰ", "দ্গ", "দ্দ", "দ্ম", "ন্ত্ৰ", "ন্দ্ৰ", "ন্ধ্ৰ", "ন্ন", "ন্ব", "প্ট", "প্ন", "প্প", "প্স", "ফ্ল", "ব্ব", "ব্ল", "ভ্ল", "ম্প", "ম্প্ৰ"}
    Dim JRowTwelve() As String = {"ম্ফ", "ম্ভ্ৰ", "ম্ম", "ম্ল", "ল্ক", "ল্গ", "ল্প", "ল্ব", "ল্ম", "ল্ল", "শ্চ", "শ্ছ", "শ্ল", "ষ্ট্ৰ", "স্ক্ৰ", "স্প", "স্প্ৰ", "স্ফ", "স্ত্ৰ", "হ্ব", "হ্ল"}
    Dim CapsLock As New CheckBox
    Dim Key, Special As String
    ''' <summary>
    ''' Handles are added in the same order as cboWindows.Items, so SelectedIndex indexes this list.
    ''' Both must be cleared and filled together.
    ''' </summary>
    Dim Windows As New ArrayList
    Dim Window As System.IntPtr

    Private Const WS_EX_NOACTIVATE As Integer = &H8000000
    ''' <summary>
    ''' WS_EX_NOACTIVATE keeps the keyboard from becoming the foreground window, so SendKeys output
    ''' still lands in the chosen application.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_NOACTIVATE
            Return cp
        End Get
    End Property
    Private Const WM_MOUSEACTIVATE As Integer = &H21
    Private Const MA_NOACTIVATE As Integer = &H3
    ''' <summary>
    ''' Returning MA_NOACTIVATE without calling MyBase stops a click from activating this form, yet
    ''' the mouse message still arrives, so the label Click handlers still run while the target
    ''' window keeps focus.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_MOUSEACTIVATE Then
            m.Result = New IntPtr(MA_NOACTIVATE)
            Return
        End If
        MyBase.WndProc(m)
    End Sub


    ''' <summary>
    ''' Each click toggles Special: the first click stores the sender's Tag, and the next click
    ''' clears it, whichever key is pressed.
    ''' </summary>
    Private Sub Key_Special(ByVal Sender As Label, ByVal e As System.EventArgs) 'special keys
        If Special = "" Then
            Special = Sender.Tag
        Else
            Special = ""
        End If
    End Sub

    Private Sub Key_Click(ByVal Sender As Label, ByVal e As System.EventArgs)
        Dim Key As String
        ' Checked before the tag is read, so nothing is sent until a target is chosen.
        If cboWindows.SelectedItem = Nothing Then
            MsgBox("Please select a target window", MsgBoxStyle.Exclamation)
            Return
        End If
        Key = Sender.Tag
        ' "{SPACE}" becomes a literal space before sending. "{TAB}", "{BACKSPACE}" and "{ENTER}"
        ' are passed on unchanged as SendKeys key codes.
        If Key = "{SPACE}" Then 'special keys
            Key = " "
        End If

        ' SendKeys writes to whichever window is active, so SetForegroundWindow must run first.
        ' Window is IntPtr.Zero until a list entry has been chosen, and then nothing is sent.
        If Not Window = Nothing Then 'assigns target window key-stroke managed
            SetForegroundWindow(Window)
            SendKeys.Send(Key)
        End If
    End Sub

    ''' <summary>
    ''' Keys sit on a 40-pixel grid: Top 10, 50, 90, 130, 170 and Left 5 to 805. The 21st column
    ''' ends at 843, so both panels must be at least that wide. Each call adds new labels, so this
    ''' must run only once.
    ''' </summary>
    Private Sub AssignKeys()

        ' The second argument is the label Height, so each key is 38 by 33 pixels.
        KeyboardButton(38, 33, 10, 5, My.Resources.a, RowTwo(0))
        KeyboardButton(38, 33, 10, 45, My.Resources.aa, RowTwo(1))
        KeyboardButton(38, 33, 10, 85, My.Resources.i, RowTwo(2))
        KeyboardButton(38, 33, 10, 125, My.Resources.ii, RowTwo(3))
        KeyboardButton(38, 33, 10, 165, My.Resources.u, RowTwo(4))
        KeyboardButton(38, 33, 10, 205, My.Resources.uu, RowTwo(5))
        KeyboardButton(38, 33, 10, 245, My.Resources.Rri, RowTwo(6))
        KeyboardButton(38, 33, 10, 285, My.Resources.e, RowTwo(7))
        KeyboardButton(38, 33, 10, 325, My.Resources.oi, RowTwo(8))
        KeyboardButton(38, 33, 10, 365, My.Resources.ooh, RowTwo(9))
        KeyboardButton(38, 33, 10, 405, My.Resources.ow, RowTwo(10))
        KeyboardButton(38, 33, 10, 445, My.Resources.aakar, RowEight(0))
        KeyboardButton(38, 33, 10, 485, My.Resources.ikar, RowEight(1))
        KeyboardButton(38, 33, 10, 525, My.Resources.eekar, RowEight(2))
        KeyboardButton(38, 33, 10, 565, My.Resources.u_kar, RowEight(3))
        KeyboardButton(38, 33, 10, 605, My.Resources.uu_kar, RowEight(4))
        KeyboardButton(38, 33, 10, 645, My.Resources.Rrikar, RowEight(5))
        KeyboardButton(38, 33, 10, 685, My.Resources.ekar, RowEight(6))
        KeyboardButton(38, 33, 10, 725, My.Resources.oi_kar, RowEight(7))
        KeyboardButton(38, 33, 10, 765, My.Resources.ookar, RowEight(8))
        KeyboardButton(38, 33, 10, 805, My.Resources.ow_kar, RowEight(9))

        KeyboardButton(38, 33, 50, 5, My.Resources.ka, RowThree(0))
        KeyboardButton(38, 33, 50, 45, My.Resources.kha, RowThree(1))
        KeyboardButton(38, 33, 50, 85, My.Resources.ga, RowThree(2))
        KeyboardButton(38, 33, 50, 125, My.Resources.gha, RowThree(3))
        KeyboardButton(38, 33, 50, 165, My.Resources.nga, RowThree(4))
        KeyboardButton(38, 33, 50, 205, My.Resources.prathamcha, RowThree(5))
        KeyboardButton(38, 33, 50, 245, My.Resources.Dwitiyacha, RowThree(6))
        KeyboardButton(38, 33, 50, 285, My.Resources.Borgiya_ja, RowThree(7))
        KeyboardButton(38, 33, 50, 325, My.Resources.jha, RowThree(8))
        KeyboardButton(38, 33, 50, 365, My.Resources.nya, RowThree(9))

        KeyboardButton(38, 33, 50, 405, My.Resources.Mta, RowFour(0))
        KeyboardButton(38, 33, 50, 445, My.Resources.mtha, RowFour(1))
        KeyboardButton(38, 33, 50, 485, My.Resources.mda, RowFour(2))
        KeyboardButton(38, 33, 50, 525, My.Resources.Mdha, RowFour(3))
        KeyboardButton(38, 33, 50, 565, My.Resources.Mna, RowFour(4))
        KeyboardButton(38, 33, 50, 605, My.Resources.Dantyata, RowFour(5))
        KeyboardButton(38, 33, 50, 645, My.Resources.Dantyatha, RowFour(6))
        KeyboardButton(38, 33, 50, 685, My.Resources.Dantyada, RowFour(7))
        KeyboardButton(38, 33, 50, 725, My.Resources.Dantyadha, RowFour(8))
        KeyboardButton(38, 33, 50, 765, My.Resources.Dantyana, RowFour(9))

        KeyboardButton(38, 33, 90, 5, My.Resources.pa, RowFive(0))
        KeyboardButton(38, 33, 90, 45, My.Resources.Pha, RowFive(1))
        KeyboardButton(38, 33, 90, 85, My.Resources.ba, RowFive(2))
        KeyboardButton(38, 33, 90, 125, My.Resources.Bha, RowFive(3))
        KeyboardButton(38, 33, 90, 165, My.Resources.Ma, RowFive(4))
        KeyboardButton(38, 33, 90, 205, My.Resources.Antasthaja, RowFive(5))
        KeyboardButton(38, 33, 90, 245, My.Resources.Ra, RowFive(6))
        KeyboardButton(38, 33, 90, 285, My.Resources.La, RowFive(7))
        KeyboardButton(38, 33, 90, 325, My.Resources.Waba, RowFive(8))

        KeyboardButton(38, 33, 90, 365, My.Resources.Talabyaxa, RowSix(0))
        KeyboardButton(38, 33, 90, 405, My.Resources.mxa, RowSix(1))
        KeyboardButton(38, 33, 90, 445, My.Resources.Dantyasa, RowSix(2))
        KeyboardButton(38, 33, 90, 485, My.Resources.Ha, RowSix(3))
        KeyboardButton(38, 33, 90, 525, My.Resources.khya, RowSix(4))
        KeyboardButton(38, 33, 90, 565, My.Resources.Doyro, RowSix(5))
        KeyboardButton(38, 33, 90, 605, My.Resources.Dhoiro, RowSix(6))
        KeyboardButton(38, 33, 90, 645, My.Resources.Antasthaya, RowSix(7))

        KeyboardButton(38, 33, 90, 685, My.Resources.dari, RowEight(10))
        ' Sends the bare halant, which joins with the next consonant typed into the target.
        KeyboardButton(100, 33, 90, 725, My.Resources.Joiner, RowSix(8))

        KeyboardButton(38, 33, 130, 5, My.Resources.Hachantata, RowSeven(0))
        KeyboardButton(38, 33, 130, 45, My.Resources.Anuswar, RowSeven(1))
        KeyboardButton(38, 33, 130, 85, My.Resources.Bixarga, RowSeven(2))
        KeyboardButton(38, 33, 130, 125, My.Resources.Chandrabindu, RowSeven(3))
        KeyboardButton(38, 33, 130, 165, My.Resources.Dr, RowSeven(4))
        KeyboardButton(38, 33, 130, 205, My.Resources.Swargiya, RowSeven(5))
        KeyboardButton(38, 33, 130, 245, My.Resources.Rakar, RowSeven(6))
        KeyboardButton(38, 33, 130, 285, My.Resources.Jakar, RowSeven(7))
        KeyboardButton(38, 33, 130, 325, My.Resources.Ref, RowSeven(8))
        ' Width 80 from Left 365 ends at 445, where the digit keys begin, so this key fills two
        ' 40-pixel slots.
        KeyboardButton(80, 33, 130, 365, My.Resources.Halanta, RowSeven(9))

        KeyboardButton(38, 33, 130, 445, My.Resources._1, RowOne(0))
        KeyboardButton(38, 33, 130, 485, My.Resources._2, RowOne(1))
        KeyboardButton(38, 33, 130, 525, My.Resources._3, RowOne(2))
        KeyboardButton(38, 33, 130, 565, My.Resources._4, RowOne(3))
        KeyboardButton(38, 33, 130, 605, My.Resources._5, RowOne(4))
        KeyboardButton(38, 33, 130, 645, My.Resources._6, RowOne(5))
        KeyboardButton(38, 33, 130, 685, My.Resources._7, RowOne(6))
        KeyboardButton(38, 33, 130, 725, My.Resources._8, RowOne(7))
        KeyboardButton(38, 33, 130, 765, My.Resources._9, RowOne(8))
        KeyboardButton(38, 33, 130, 805, My.Resources._0, RowOne(9))

        ' Widths 60, 190, 100 and 90 starting at Left 200 place Tab, Space, Backspace and Enter
        ' edge to edge, ending at 640.
        KeyboardButton(60, 33, 170, 200, My.Resources.Tab, "{TAB}")
        KeyboardButton(190, 33, 170, 260, My.Resources.Spce, "{SPACE}")
        KeyboardButton(100, 33, 170, 450, My.Resources.Bkspc, "{BACKSPACE}")
        KeyboardButton(90, 33, 170, 550, My.Resources.Enter, "{ENTER}")

        'The J keys on this new panel
        KeyboardButtonJ(38, 33, 10, 5, My.Resources.gdha, JRowOne(0))
        KeyboardButtonJ(38, 33, 10, 45, My.Resources.gna, JRowOne(1))
        KeyboardButtonJ(38, 33, 10, 85, My.Resources.nka, JRowOne(2))
        KeyboardButtonJ(38, 33, 10, 125, My.Resources.n_nga, JRowOne(3))
        KeyboardButtonJ(38, 33, 10, 165, My.Resources.jja, JRowOne(4))
        KeyboardButtonJ(38, 33, 10, 205, My.Resources.gya, JRowOne(5))
        KeyboardButtonJ(38, 33, 10, 245, My.Resources.ncha, JRowTwo(0))
        KeyboardButtonJ(38, 33, 10, 285, My.Resources.nchha, JRowTwo(1))
        KeyboardButtonJ(38, 33, 10, 325, My.Resources.nja, JRowTwo(2))
        KeyboardButtonJ(38, 33, 10, 365, My.Resources.Tta, JRowTwo(3))
        KeyboardButtonJ(38, 33, 10, 405, My.Resources.Nta, JRowTwo(4))
        KeyboardButtonJ(38, 33, 10, 445, My.Resources.Ntha, JRowTwo(5))

        KeyboardButtonJ(38, 33, 10, 485, My.Resources.Nda, JRowThree(0))
        KeyboardButtonJ(38, 33, 10, 525, My.Resources.d_tta, JRowThree(1))
        KeyboardButtonJ(38, 33, 10, 565, My.Resources.ttha, JRowThree(2))
        KeyboardButtonJ(38, 33, 10, 605, My.Resources.tna, JRowThree(3))
        KeyboardButtonJ(38, 33, 10, 645, My.Resources.twa, JRowThree(4))
        KeyboardButtonJ(38, 33, 10, 685, My.Resources.d_tma, JRowThree(5))

        KeyboardButtonJ(38, 33, 10, 725, My.Resources.tru, JRowFour(0))
        KeyboardButtonJ(38, 33, 10, 765, My.Resources.dwa, JRowFour(1))
        KeyboardButtonJ(38, 33, 10, 805, My.Resources.ddha, JRowFour(2))
        KeyboardButtonJ(38, 33, 50, 5, My.Resources.dbha, JRowFour(3))
        KeyboardButtonJ(38, 33, 50, 45, My.Resources.dhwa, JRowFour(4))
        KeyboardButtonJ(38, 33, 50, 85, My.Resources.d_nta, JRowFour(5))

        KeyboardButtonJ(38, 33, 50, 125, My.Resources.d_nda, JRowFive(0))
        KeyboardButtonJ(38, 33, 50, 165, My.Resources.d_ntha, JRowFive(1))
        KeyboardButtonJ(38, 33, 50, 205, My.Resources.ndha, JRowFive(2))
        KeyboardButtonJ(38, 33, 50, 245, My.Resources.nma, JRowFive(3))
        KeyboardButtonJ(38, 33, 50, 285, My.Resources.Pta, JRowFive(4))
        KeyboardButtonJ(38, 33, 50, 325, My.Resources.pla, JRowFive(5))

        KeyboardButtonJ(38, 33, 50, 365, My.Resources.bda, JRowSix(0))
        KeyboardButtonJ(38, 33, 50, 405, My.Resources.bdha, JRowSix(1))
        KeyboardButtonJ(38, 33, 50, 445, My.Resources.mana, JRowSix(2))
        KeyboardButtonJ(38, 33, 50, 485, My.Resources.mba, JRowSix(3))
        KeyboardButtonJ(38, 33, 50, 525, My.Resources.mbha, JRowSix(4))
        KeyboardButtonJ(38, 33, 50, 565, My.Resources.su, JRowSix(5))

        KeyboardButtonJ(38, 33, 50, 605, My.Resources.Shna, JRowSeven(0))
        KeyboardButtonJ(38, 33, 50, 645, My.Resources.shwa, JRowSeven(1))
        KeyboardButtonJ(38, 33, 50, 685, My.Resources.Shma, JRowSeven(2))
        KeyboardButtonJ(38, 33, 50, 725, My.Resources.Ska, JRowSeven(3))
        KeyboardButtonJ(38, 33, 50, 765, My.Resources.Sta, JRowSeven(4))
        KeyboardButtonJ(38, 33, 50, 805, My.Resources.Stha, JRowSeven(5))

        KeyboardButtonJ(38, 33, 90, 5, My.Resources.Sna, JRowEight(0))
        KeyboardButtonJ(38, 33, 90, 45, My.Resources.Spa, JRowEight(1))
        KeyboardButtonJ(38, 33, 90, 85, My.Resources.hrri, JRowEight(2))
        KeyboardButtonJ(38, 33, 90, 125, My.Resources.Sma, JRowEight(3))
        KeyboardButtonJ(38, 33, 90, 165, My.Resources.d_ska, JRowEight(4))
        KeyboardButtonJ(38, 33, 90, 205, My.Resources.d_sta, JRowEight(5))

        KeyboardButtonJ(38, 33, 90, 245, My.Resources.d_stha, JRowNine(0))
        KeyboardButtonJ(38, 33, 90, 285, My.Resources.d_sna, JRowNine(1))
        KeyboardButtonJ(38, 33, 90, 325, My.Resources.swa, JRowNine(2))
        KeyboardButtonJ(38, 33, 90, 365, My.Resources.d_sma, JRowNine(3))
        KeyboardButtonJ(38, 33, 90, 405, My.Resources.hna, JRowNine(4))
        KeyboardButtonJ(38, 33, 90, 445, My.Resources.hma, JRowNine(5))

        KeyboardButtonJ(38, 33, 90, 485, My.Resources.kmTa, JRowTen(0))
        KeyboardButtonJ(38, 33, 90, 525, My.Resources.kka, JRowTen(1))
        KeyboardButtonJ(38, 33, 90, 565, My.Resources.gla, JRowTen(2))
        KeyboardButtonJ(38, 33, 90, 605, My.Resources.gma, JRowTen(3))
        KeyboardButtonJ(38, 33, 90, 645, My.Resources.ghna, JRowTen(4))
        KeyboardButtonJ(38, 33, 90, 685, My.Resources.cca, JRowTen(5))
        KeyboardButtonJ(38, 33, 90, 725, My.Resources.ccha, JRowTen(6))
        KeyboardButtonJ(38, 33, 90, 765, My.Resources.jjba, JRowTen(7))
        KeyboardButtonJ(38, 33, 90, 805, My.Resources.mNDha, JRowTen(8))

        KeyboardButtonJ(38, 33, 130, 5, My.Resources.mNmNa, JRowEleven(0))
        KeyboardButtonJ(38, 33, 130, 45, My.Resources.mNba, JRowEleven(1))
        KeyboardButtonJ(38, 33, 130, 85, My.Resources.tra, JRowEleven(2))
        KeyboardButtonJ(38, 33, 130, 125, My.Resources.dga, JRowEleven(3))
        KeyboardButtonJ(38, 33, 130, 165, My.Resources.dda, JRowEleven(4))
        KeyboardButtonJ(38, 33, 130, 205, My.Resources.dma, JRowEleven(5))
        KeyboardButtonJ(38, 33, 130, 245, My.Resources.ntra, JRowEleven(6))
        KeyboardButtonJ(38, 33, 130, 285, My.Resources.ndra, JRowEleven(7))
        KeyboardButtonJ(38, 33, 130, 325, My.Resources.ndhra, JRowEleven(8))
        KeyboardButtonJ(38, 33, 130, 365, My.Resources.d_nna, JRowEleven(9))
        KeyboardButtonJ(38, 33, 130, 405, My.Resources.d_nba, JRowEleven(10))
        KeyboardButtonJ(38, 33, 130, 445, My.Resources.pmTa, JRowEleven(11))
        KeyboardButtonJ(38, 33, 130, 485, My.Resources.pmNa, JRowEleven(12))
        KeyboardButtonJ(38, 33, 130, 525, My.Resources.ppa, JRowEleven(13))
        KeyboardButtonJ(38, 33, 130, 565, My.Resources.psa, JRowEleven(14))
        KeyboardButtonJ(38, 33, 130, 605, My.Resources.fla, JRowEleven(15))
        KeyboardButtonJ(38, 33, 130, 645, My.Resources.bba, JRowEleven(16))
        KeyboardButtonJ(38, 33, 130, 685, My.Resources.bla, JRowEleven(17))
        KeyboardButtonJ(38, 33, 130, 725, My.Resources.bhla, JRowEleven(18))
        KeyboardButtonJ(38, 33, 130, 765, My.Resources.mpa, JRowEleven(19))
        KeyboardButtonJ(38, 33, 130, 805, My.Resources.mpra, JRowEleven(20))

        KeyboardButtonJ(38, 33, 170, 5, My.Resources.mpha, JRowTwelve(0))
        KeyboardButtonJ(38, 33, 170, 45, My.Resources.mbhra, JRowTwelve(1))
        KeyboardButtonJ(38, 33, 170, 85, My.Resources.mma, JRowTwelve(2))
        KeyboardButtonJ(38, 33, 170, 125, My.Resources.mla, JRowTwelve(3))
        KeyboardButtonJ(38, 33, 170, 165, My.Resources.lka, JRowTwelve(4))
        KeyboardButtonJ(38, 33, 170, 205, My.Resources.lga, JRowTwelve(5))
        KeyboardButtonJ(38, 33, 170, 245, My.Resources.lpa, JRowTwelve(6))
        KeyboardButtonJ(38, 33, 170, 285, My.Resources.lba, JRowTwelve(7))
        KeyboardButtonJ(38, 33, 170, 325, My.Resources.lma, JRowTwelve(8))
        KeyboardButtonJ(38, 33, 170, 365, My.Resources.lla, JRowTwelve(9))
        KeyboardButtonJ(38, 33, 170, 405, My.Resources.mSca, JRowTwelve(10))
        KeyboardButtonJ(38, 33, 170, 445, My.Resources.mScha, JRowTwelve(11))
        KeyboardButtonJ(38, 33, 170, 485, My.Resources.mSla, JRowTwelve(12))
        KeyboardButtonJ(38, 33, 170, 525, My.Resources.mShtra, JRowTwelve(13))
        KeyboardButtonJ(38, 33, 170, 565, My.Resources.skra, JRowTwelve(14))
        KeyboardButtonJ(38, 33, 170, 605, My.Resources.dspa, JRowTwelve(15))
        KeyboardButtonJ(38, 33, 170, 645, My.Resources.spra, JRowTwelve(16))
        KeyboardButtonJ(38, 33, 170, 685, My.Resources.dspha, JRowTwelve(17))
        KeyboardButtonJ(38, 33, 170, 725, My.Resources.stra, JRowTwelve(18))
        KeyboardButtonJ(38, 33, 170, 765, My.Resources.hba, JRowTwelve(19))
        KeyboardButtonJ(38, 33, 170, 805, My.Resources.hla, JRowTwelve(20))

    End Sub

    ''' <summary>
    ''' Builds a label like KeyboardButton but attaches no click handler.
    ''' </summary>
    Private Sub KeyboardLabel(ByVal Width As Integer, ByVal Height As Integer, ByVal Top As Integer, ByVal Left As Integer, ByRef img As Image, Optional ByVal Tag As String = "", Optional ByVal Text As String = "", Optional ByVal Special As Boolean = False)
        Dim l As New Label
        l.Size = New System.Drawing.Size(Width, Height)
        l.Location = New System.Drawing.Point(Left, Top)
        l.Tag = Tag
        l.Text = Text
        l.Image = img
        Panel1.Controls.Add(l)
    End Sub

    ''' <summary>
    ''' Tag holds the text that gets sent and Text stays empty, so only the image shows. Special
    ''' decides which click handler is wired.
    ''' </summary>
    Private Sub KeyboardButton(ByVal Width As Integer, ByVal Height As Integer, ByVal Top As Integer, ByVal Left As Integer, ByRef img As Image, Optional ByVal Tag As String = "", Optional ByVal Text As String = "", Optional ByVal Special As Boolean = False)
        Dim l As New Label
        l.Size = New System.Drawing.Size(Width, Height)
        l.Location = New System.Drawing.Point(Left, Top)
        l.Tag = Tag
        l.Text = Text
        l.Image = img
        If Special = True Then
            AddHandler l.Click, AddressOf Key_Special
        Else
            AddHandler l.Click, AddressOf Key_Click
        End If
        Panel1.Controls.Add(l)
    End Sub

    'another button for the new panel2
    Private Sub KeyboardButtonJ(ByVal Width As Integer, ByVal Height As Integer, ByVal Top As Integer, ByVal Left As Integer, ByRef img As Image, Optional ByVal Tag As String = "", Optional ByVal Text As String = "", Optional ByVal Special As Boolean = False)
        ' Same as KeyboardButton except the label goes to Panel2.
        Dim l As New Label
        l.Size = New System.Drawing.Size(Width, Height)
        l.Location = New System.Drawing.Point(Left, Top)
        l.Tag = Tag
        l.Text = Text
        l.Image = img
        If Special = True Then
            AddHandler l.Click, AddressOf Key_Special
        Else
            AddHandler l.Click, AddressOf Key_Click
        End If
        Panel2.Controls.Add(l)
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both panels are widened to 850 so the rightmost key column, ending at 843, is not
        ' clipped.
        Panel1.Width = 850
        Panel2.Width = 850
        ' Both panels share one location, so only one may be visible at a time. Panel1 shows
        ' first.
        Panel2.Visible = False

        AssignKeys()

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub

    ''' <summary>
    ''' The list is rebuilt on every drop-down, so window titles and handles reflect the moment it
    ''' is opened.
    ''' </summary>
    Private Sub cboWindows_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cboWindows.DropDown
        Windows.Clear()
        cboWindows.Items.Clear()
        For Each p As Process In System.Diagnostics.Process.GetProcesses
            ' Windows with an empty title are skipped because the combo box shows titles only.
            If IsActiveWindow(p.MainWindowHandle) And Not p.MainWindowTitle = "" Then
                Windows.Add(p.MainWindowHandle)
                cboWindows.Items.Add(p.MainWindowTitle)
            End If
        Next
    End Sub

    Private Sub cboWindows_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWindows.SelectedIndexChanged
        If Not cboWindows.SelectedItem = Nothing Then
            ' This relies on Windows and cboWindows.Items being in the same order. When the
            ' selection is cleared, Window keeps its previous handle.
            Window = Windows.Item(cboWindows.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Decides whether a top-level window belongs in the target list: visible, no parent, passes
    ''' the owner and style checks, and not this application's own main window.
    ''' </summary>
    Private Function IsActiveWindow(ByVal hWnd As Integer) As Boolean
        Dim lBits As Integer, bOwned As Boolean
        Dim GW_OWNER As Integer, GWL_EXSTYLE As Integer
        GW_OWNER = 4
        GWL_EXSTYLE = (-20)
        bOwned = GetWindow(hWnd, GW_OWNER) <> 0
        'Add more unwanted Window
        lBits = GetWindowLong(hWnd, GWL_EXSTYLE)
        ' Processes without a main window report a zero handle, and IsWindowVisible returns False
        ' for it, so they stop here.
        If Not IsWindowVisible(hWnd) Then
            Return False
        End If
        If GetParent(hWnd) <> 0 Then
            Return False
        End If
        ' Drops windows with the WS_EX_TOOLWINDOW extended style (&H80) that have no owner.
        If (lBits And &H80) <> 0 And Not bOwned Then
            Return False
        End If
        ' Drops owned windows unless they carry the WS_EX_APPWINDOW extended style (&H40000).
        If (lBits And &H40000) = 0 And bOwned Then
            Return False
        End If
        'Don't track own application
        If Process.GetCurrentProcess().MainWindowHandle = hWnd Then
            Return False
        End If
        Return True
    End Function

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button caption doubles as the panel state, so these strings must match the designer
        ' text exactly.
        If Button1.Text = "Next>>>" Then
            Panel1.Hide()
            Panel2.Show()
            Button1.Text = "<<<Previous"
        Else
            Button1.Text = "Next>>>"
            Panel2.Visible = False
            Panel1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The tooltip is set only while the caption reads "Next&gt;&gt;&gt;".
    ''' </summary>
    Private Sub Button1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.MouseHover
        If Button1.Text = "Next>>>" Then
            ToolTip1.SetToolTip(Button1, "যুক্তাক্ষৰ চাওক")
        End If
    End Sub
End Class
