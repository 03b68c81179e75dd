''' <summary>
''' Loads a word-list data file into per-category string arrays and lets the user browse and search
''' it through three list boxes: category, then section, then word group, whose words show in
''' ListBox3. Form1_Load picks colors and a data file from the switch fields, then either loads the
''' file through loadhead, loadcathd, loadsechd and loadG on file number 1, or rewrites it through
''' cryptFile. Group lines may be stored shifted by encrypt and are restored by decry as they load.
''' SrchBtn_Click runs search over a section, a category or everything, and srch_chk then moves the
''' list-box selections onto the matched word. Nearly all routines share class-level scratch fields
''' (cc as the success flag, xstr, xars and xlen), so each caller reads them straight after the call
''' that set them.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Bitmap filled by CaptureScreen and drawn by PrintDocument1_PrintPage when Ptyp is 1; each
    ''' new capture disposes the previous one first.
    ''' </summary>
    Dim memoryImage As Bitmap

#Region " global variables "
    ''' <summary>
    ''' Shown in versionLabel on load.
    ''' </summary>
    Public Version As String = "Version Beta 0.9.6"
    ''' <summary>
    ''' Set by loadhead from the text after "ver=" in the data file header.
    ''' </summary>
    Private DataVer As String
    ''' <summary>
    ''' When True, Form1_Load shows DemoLab, ListBox1 refuses most sections, srch_chk stops before
    ''' moving the selections and both File menu items are refused.
    ''' </summary>
    Private [DEMO] As Boolean = True
    ''' <summary>
    ''' When True, the data file is opened by bare name with FTX choosing the name, and dialert
    ''' stays silent; when False, file_root is prefixed and the test switches below take effect.
    ''' </summary>
    Private REL As Boolean = True
    Private FTEST As Boolean = False ' switch for using alt data file
    ''' <summary>
    ''' Besides choosing the file name, FTX makes decry decode every group line that loadG reads.
    ''' </summary>
    Private FTX As Boolean = True  ' switch for using encrypted data file
    ''' <summary>
    ''' With REL False, Form1_Load clears both this and DECRFILE when both are on; with REL True it
    ''' only warns.
    ''' </summary>
    Private ENCRFILE As Boolean = False ' switch for rewriting WordWorld file as ...X
    Private DECRFILE As Boolean = False ' switch for rewriting ...X file as display file
    Private EDN As Boolean = False ' switch for iniializing colors to B&W edition
    Private INIT As Boolean = True
    ''' <summary>
    ''' Set by loadG on reading the "###" line; loadF then stops and reports the end of file as
    ''' premature.
    ''' </summary>
    Private EOOF As Boolean = False

    Dim dots As String = "..."
    Dim cont As String = "(continued)"
    Dim quote As String = Chr(34)
    ''' <summary>
    ''' Class-level scratch counters shared by several routines; i is a Byte, so the loops that use
    ''' it (Form1_Load, cryptFile, sumar) cannot run past 255.
    ''' </summary>
    Dim i As Byte
    Dim j As Byte
    Dim k As Byte
    Dim l As Byte
    Dim m As Byte
    Dim n As Byte
    Dim ix As Byte
    Dim num As Byte
    Dim len As Byte
    Dim wid As Byte
    Dim count As Byte
    Dim xlen As Short
    Dim sx As Short
    Dim max As Short
    Dim sign As Short
    Dim codeI As Short
    Dim u As Short
    Dim v As Short
    Dim w As Short
    Dim x As Short
    Dim y As Short
    Dim z As Short
    ''' <summary>
    ''' Single scratch values; ww holds the result of dimsh.
    ''' </summary>
    Dim ss As Single
    Dim tt As Single
    Dim uu As Single
    Dim vv As Single
    Dim ww As Single
    Dim xx As Single
    Dim yy As Single
    Dim zz As Single
    Dim wstr As String
    Dim xstr As String
    Dim ystr As String
    Dim zstr As String
    Dim xxstr As String
    Dim alertst As String
    Dim srchstr As String
    Dim matchstr As String
    Dim vobj As Object
    Dim wobj As Object
    Dim xobj As Object
    Dim yobj As Object
    Dim zobj As Object
    Dim space As String = " "
    Dim err1 As Boolean = False
    Dim err2 As Boolean = False
    Dim cond1 As Boolean
    Dim cond2 As Boolean
    Dim cond3 As Boolean
    ''' <summary>
    ''' General status flag: the alert subs clear it (actperf sets it), and the loaders, xtract
    ''' routines and search set it; callers test it right after the call, since any later alert
    ''' overwrites it.
    ''' </summary>
    Dim cc As Boolean
    ''' <summary>
    ''' Set by limbyt when it had to clamp, and reused by loadG to mark a section terminator line.
    ''' </summary>
    Dim ccx As Boolean
    ''' <summary>
    ''' Set by search; CatBox_SelectedIndexChanged copies it into srchcon.
    ''' </summary>
    Dim match As Boolean
    ''' <summary>
    ''' parm0 to parm3 mirror the four SrchParmBox checks in srchparm order and are read by search.
    ''' </summary>
    Dim parm0 As Boolean
    Dim parm1 As Boolean
    Dim parm2 As Boolean
    Dim parm3 As Boolean
    Dim pos As Boolean
    Dim neg As Boolean
    Dim pos2 As Boolean
    Dim neg2 As Boolean
    Dim tf As Boolean
    Dim tun1 As Single
    ''' <summary>
    ''' 1 prints a screen capture, 2 prints printstr as text; read by PrintDocument1_PrintPage.
    ''' </summary>
    Dim Ptyp As Byte
    Dim edit As Boolean = False
    Dim delet As Boolean = False
    Dim codes As String
    Dim srchtxt As String
    Dim printstr As String
    Dim xar(99) As Byte
    ''' <summary>
    ''' Shared word buffer sized to S2max+1: the xtract routines write words into it and convar
    ''' copies a section row into it. Entries past the current length keep older values, so readers
    ''' bound themselves by xlen or the length passed along.
    ''' </summary>
    Dim xars(699) As String
    ''' <summary>
    ''' IntroBox_Click places the labels with these for the main view; DdemoX/DdemoY place DemoLab
    ''' on the intro page, while DverX/DverY place DataVerLab on the main view.
    ''' </summary>
    Dim cprtX As Short = 480
    Dim cprtY As Short = 456
    Dim demoX As Short = 344
    Dim demoY As Short = 0
    Dim DdemoX As Short = 290
    Dim DdemoY As Short = 55
    Dim verX As Short = 177
    Dim verY As Short = 0
    Dim DverX As Short = 177
    Dim DverY As Short = 16
    ''' <summary>
    ''' Indexed by btn_en; SrchBox1_TextChanged uses index 1, "SEARCH".
    ''' </summary>
    Dim butxt As String() = New String() {"NO MATCH", "SEARCH", "MATCH", "ADD", "DELETE", "EDIT", "ENTER", "Change", "Restore All"}

    Dim lastSw As Boolean = False
    Dim xcolor As Color
    Dim ycolor As Color
    Dim colorB As Color = Color.Black
    Dim colorW As Color = Color.White
    Dim colorDR As Color = Color.IndianRed
    Dim colorGRN As Color = Color.LimeGreen
    Dim colorSLV As Color = Color.Silver
    Dim colorGRY As Color = Color.DarkGray
    Dim colorDG As Color = Color.Gray
    Dim colorLG As Color = Color.LightGray
    Dim colorGLD As Color = Color.Gold
    Dim colorY As Color = Color.LightYellow
    Dim colorO As Color = Color.Orange
    Dim colorR As Color = Color.OrangeRed

    ''' <summary>
    ''' Disabled-button background and text colors, then the result label colors for a match and for
    ''' no match.
    ''' </summary>
    Dim col_rst As Color = colorLG
    Dim col_txtrs As Color = colorDG
    Dim col_mat As Color = colorGRN
    Dim col_bad As Color = colorR

    ''' <summary>
    ''' Assigned in Form1_Load according to EDN.
    ''' </summary>
    Dim bacolor As Color
    Dim txtcolor As Color
    Dim cntcolor As Color
    Dim cprtcolor As Color
    Dim vercolor As Color
    Dim edncolor1 As Color
    Dim edncolor2 As Color
    Dim introcolor As Color = Color.SkyBlue
    Dim actcolor As Color = colorO

    ''' <summary>
    ''' Index 0 is empty so that Form1_Load's weekday numbering, Monday 1 through Sunday 7, indexes
    ''' it directly.
    ''' </summary>
    Dim dow As String() = New String() {"", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat", "Sun"}
    ''' <summary>
    ''' Zero-based, so the calendar month must be reduced by 1 before indexing.
    ''' </summary>
    Dim Mons As String() = New String() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
    Dim Hnam As String() = New String() {"", "NYrs", "MLK Day", "Pres' Day", "Easter", "Mem Day", "4th of July", "Labor Day", "Thxgiving", "Xmas", "NY Eve"}
    Dim Qtr As Byte
    Dim mnth As Byte
    Dim wk As Byte
    Dim day31 As Byte
    Dim Hday As Byte
    Dim Hdate As Byte
    Dim b4aft As Byte
    Dim day7 As Byte = 1
    Dim yr As Short
    Dim mondy As Short
    Dim yday As Short
    Dim PEyr As Boolean
    Dim datestr As String

    Dim OpenFileDialog As FileDialog
    Dim reader As System.IO.StreamReader
    ''' <summary>
    ''' Prefix joined to the file names only when REL is False; release builds open the bare name,
    ''' which resolves against the working directory.
    ''' </summary>
    Dim file_root As String = "C:\Users\Elsavex\Documents\Elsavex's files\" & _
        "BranoBex Software\Word World\"
    Dim Loadfile As String = "WordWorld.drj"
    Dim Loadfilext As String
    ''' <summary>
    ''' loadhead requires the header's "id=" line to equal this text; FidX replaces it when the
    ''' shifted file is read.
    ''' </summary>
    Dim Fid As String = "Word World data file"
    Dim LoadfileX As String = "WordWorldX.drj"
    Dim FidX As String = "Word World data file ENcrypted"
    Dim LoadfileT As String = "WordWorld test.txt"  ' filename for text file
    Dim LoadfileTX As String = "WordWorldX test.txt"  ' filename for MY-Encrypted file
    ''' <summary>
    ''' Output file of cryptFile; Form1_Load renames it for the chosen mode.
    ''' </summary>
    Dim Wrtfile As String = "WordWorld DECR "
    ''' <summary>
    ''' The first header item must equal this exactly or loadhead rejects the file.
    ''' </summary>
    Dim filehead As String = "DRJ File/Word World"
    Dim filext As String = ".drj"
    Dim fileok As Boolean ' used by OpenFile dialogue

    ''' <summary>
    ''' Key strings for encrypt: the bitX character at each position picks a digit from piX or rX,
    ''' and cbyt turns that digit into a shift. Each *len field must equal its string's length,
    ''' because encrypt indexes with position mod that length.
    ''' </summary>
    Dim piX As String = "314159262353" ' PI number
    Dim piXlen As Byte = 12
    Dim rX As String = "709236485"
    Dim rXlen As Byte = 9
    Dim bitX As String = "10101101"
    Dim bitXlen As Byte = 8
    Dim cbyt As String = "0123456789"
    ''' <summary>
    ''' Set by srch_chk before it changes the list-box selections, so ListBox1's handler keeps
    ''' srchcon; chg_box resets it to False.
    ''' </summary>
    Dim matcall As Boolean = False
    ''' <summary>
    ''' Smat and WGmat are the section and group of the last match; a continued search resumes at
    ''' group WGmat+1.
    ''' </summary>
    Dim Smat As Byte = 0
    Dim WGmat As Short
    ''' <summary>
    ''' Order matches parm0 to parm3 and the SrchParmBox check indexes.
    ''' </summary>
    Dim srchparm As String() = New String() {"starts with", "ends with", "match CaSe", "omit punc(.,'-)"}
    ''' <summary>
    ''' Continue flag: when True, the next search resumes after the last match instead of at the
    ''' start.
    ''' </summary>
    Dim srchcon As Boolean = False
    ''' <summary>
    ''' Search scope: 0 all categories, 1 one category, 2 one section; kept between clicks so a
    ''' continued search keeps its scope.
    ''' </summary>
    Dim srchtyp As Byte = 0
    ''' <summary>
    ''' Indexed by catnum to color the box labels and the title text.
    ''' </summary>
    Dim catcolors As Color() = New Color() {Color.Plum, Color.PaleTurquoise, _
         Color.PapayaWhip, Color.Pink, Color.LavenderBlush, _
         Color.LightGoldenrodYellow, Color.LemonChiffon, Color.LightYellow, Color.Pink, _
         Color.LightGreen, Color.LightSkyBlue, Color.Wheat, Color.LightGray, Color.LightYellow}
    Dim catnam As String
    Dim secnam As String
    Dim ccatend As Boolean
    Dim catnum As Byte = 0
    Dim secnum As Byte = 0
    ''' <summary>
    ''' catmax is the number of cats entries loaded into CatBox; secmax bounds loadF's section loop
    ''' (sections 0 to 20); WGmax is the highest word index xtract fills, so up to 30 words per
    ''' group.
    ''' </summary>
    Dim catmax As Byte = 11
    Dim secmax As Byte = 20
    Dim WGmax As Byte = 29
    Dim Smax As Short = 499
    ''' <summary>
    ''' Group bound for the two oversized sections, HOMONYMS 4 and VOWELS 6, used by loadG and
    ''' search in place of Gpmax.
    ''' </summary>
    Dim S2max As Short = 699
    Dim catx As Byte
    Dim B1len As Byte
    Dim B3num As Byte
    Dim B3len As Byte
    Dim B1num As Short
    Dim B2num As Short
    Dim B2len As Short
    Dim WGnum As Short
    Dim secode As Short
    ''' <summary>
    ''' Position is the category number: loadcathd requires the file's category names in this order,
    ''' and index 10 is a search-everything entry with no data.
    ''' </summary>
    Dim cats As String() = New String() {"HOMONYMS", "MALAPROPS", "PRE/SUF-FIXES", "VOWELS", "CONSONANTS", "ANAGRAMS", "PALINDROMES", "COMPOUND", "ALT & COINED", "REFERENCE", "<Search All>"}
    Dim LB2init As String = "Word Groups"
    Dim LB3init As String = "Word Group"
    ''' <summary>
    ''' Section names by category and section, filled by loadsechd.
    ''' </summary>
    Dim secnams(9, 19) As String
    ''' <summary>
    ''' Number of sections read per category, counted up in loadsechd; index 10 stays 0.
    ''' </summary>
    Dim catlen(10) As Byte
    ''' <summary>
    ''' Group count per section, set by loadG to the index of its terminator.
    ''' </summary>
    Dim seclen(9, 19) As Integer
    ''' <summary>
    ''' Running totals of words and groups from loadG, appended to the two count labels after
    ''' loading.
    ''' </summary>
    Dim wwords As Integer
    Dim wwgps As Short
    ''' <summary>
    ''' Per-category index into Cdels: 1 selects "," and 2 selects "vs.", so categories 1 and 7
    ''' split their groups on "vs.".
    ''' </summary>
    Dim Cdel As Byte() = New Byte() {1, 2, 1, 1, 1, 1, 1, 2, 1, 1, 1}
    Dim Cdels As String() = New String() {"", ",", "vs."}
    Dim CSmax As Short ' Cmax of the category being searched
    ''' <summary>
    ''' Highest section index per category; ListBox1 clamps to it and srchcat scans sections 0
    ''' through it.
    ''' </summary>
    Dim Cmax As Byte() = New Byte() {16, 1, 3, 15, 19, 17, 9, 1, 5, 11, 0}
    Dim Gmax As Short ' word group group size maximum
    ''' <summary>
    ''' Each value equals the second bound of the matching array below.
    ''' </summary>
    Dim Gpmax As Short() = New Short() {399, 299, 499, 299, 499, 299, 109, 349, 199, 299, 0}  ' group size limit per category
    ''' <summary>
    ''' Each array is indexed (section, group) and holds one raw group line per element, with "##"
    ''' after a section's last group. HOMONYMS section 4 lives in hom2 row 0 instead, because it can
    ''' hold up to 700 groups.
    ''' </summary>
    Dim hom(16, 399) As String
    Dim hom2(0, 699) As String
    Dim mal(1, 299) As String
    Dim pre(3, 499) As String
    Dim vow(15, 699) As String
    Dim cons(19, 499) As String
    Dim anag(17, 299) As String
    Dim pal(9, 109) As String
    Dim comp(1, 349) As String
    Dim coin(5, 199) As String
    Dim ref(11, 299) As String
    Dim all(0, 0) As String
    ''' <summary>
    ''' Index matches catnum; held as Object, so expressions such as xobj(sec, grp) are late-bound
    ''' indexing into the chosen 2D array.
    ''' </summary>
    Dim Namobj As Object() = New Object() {hom, mal, pre, vow, cons, anag, pal, comp, coin, ref, all}
    ''' <summary>
    ''' Last list box the user or srch_chk selected; rstBoxCols highlights it and SrchBtn_Click uses
    ''' it to choose the search scope.
    ''' </summary>
    Dim boxsel As Object = CatBox
#End Region

#Region " Form1 Load and Intro page "
    ''' <summary>
    ''' Runs in order: edition colors and intro page, switch warnings, CatBox and search options,
    ''' data file choice, loading (or rewriting) the file, then the date label.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        copyrt.Text = "Copyright(c) 2010-13"
        DemoLab.Visible = DEMO
        IntroBox.BringToFront()
        versionLabel.Text = Version
        versionLabel.BringToFront()
        DataVerLab.BringToFront()
        DemoLab.BringToFront()
        copyrt.BringToFront()
        EDNlab.BringToFront()

        ' Takes the designer colors of CatBox and SrchBox1, so later highlights match those boxes.
        colorY = CatBox.BackColor
        colorO = SrchBox1.BackColor
        cntcolor = colorW
        SrchMsg.ForeColor = colorDR
        If EDN Then
            bacolor = colorB
            txtcolor = colorSLV
            cprtcolor = colorSLV
            vercolor = colorGRY
            EDNlab.Text = "Black Edition"
            edncolor1 = colorSLV
            edncolor2 = colorSLV
        Else
            bacolor = colorSLV
            txtcolor = colorW
            cprtcolor = colorDG
            vercolor = colorGRY
            EDNlab.Text = "Silver Edition"
            edncolor1 = colorW
            edncolor2 = colorDG
        End If
        EDNlab.BackColor = bacolor
        DateLab.BackColor = bacolor
        SrchMsg.BackColor = bacolor
        wwgps_lab.BackColor = bacolor
        wwords_lab.BackColor = bacolor
        IntroBox_Init()

        ' Release builds warn only about the rewrite switches; other builds report every debug
        ' switch that is set.
        If REL Then
            If ENCRFILE Or DECRFILE Then
                Pwarn("Switch ENCRFILE and/or DECRFILE is ON")
            End If
        Else
            If DEMO Then
                Pwarn("Switch DEMO is ON")
            End If
            If FTEST Then
                If FTX Or DECRFILE Then
                    Pwarn("using Test file-X")
                Else
                    Pwarn("using Test file-clear")
                End If
            End If
            If ENCRFILE Then
                Pwarn("Switch ENCRFILE is ON")
            End If
            If DECRFILE Then
                Pwarn("Switch DECRFILE is ON")
                If ENCRFILE Then
                    Pwarn("Both EN/DE are ON- cancel both")
                    ENCRFILE = False
                    DECRFILE = False
                End If
            End If
        End If
        ' catmax is 11, so "<Search All>" is listed too.
        chg_box(cats, catmax, CatBox)
        For i = 0 To 3
            SrchParmBox.Items.Add(srchparm(i))
        Next
        srchcon = False

        ' Release builds use the bare file name, other builds file_root plus a name chosen by the
        ' switches; e.g. REL False, FTEST False, ENCRFILE True reads WordWorld.drj and writes
        ' WordWorldX.drj under file_root.
        If REL Then
            If FTX Then
                Loadfile = LoadfileX
                Fid = FidX
            End If
            Loadfilext = Loadfile
        Else
            If FTEST Then
                If ENCRFILE Then
                    xstr = LoadfileT
                    Wrtfile = LoadfileTX
                ElseIf FTX Or DECRFILE Then
                    xstr = LoadfileTX
                    Fid = FidX
                Else
                    xstr = LoadfileT
                End If
            Else
                If ENCRFILE Then
                    xstr = Loadfile
                    Wrtfile = LoadfileX
                ElseIf FTX Or DECRFILE Then
                    xstr = LoadfileX
                    Fid = FidX
                Else
                    xstr = Loadfile
                End If
            End If
            If DECRFILE Then
                Wrtfile = "WW Decr.txt"
            End If
            Loadfilext = file_root & xstr
            Wrtfile = file_root & Wrtfile
        End If

        ' In rewrite mode the file is only transformed, so no words are loaded into the arrays.
        If ENCRFILE Or DECRFILE Then
            cryptFile(Loadfilext, ENCRFILE)
        Else
            loadF(Loadfilext)
        End If
        ' With catnum above 9, a search started before any category is picked covers all
        ' categories.
        catnum = 10

        mnth = 0
        day31 = 0
        day7 = 0
        yr = 0
        Try
            mnth = Month(Today)
            day31 = DateAndTime.Day(Today)
            ' Weekday with Sunday first returns 1 for Sunday through 7 for Saturday; Sunday
            ' becomes 7 and the rest drop by 1, so Wednesday gives 4, then 3, then "Wed".
            day7 = Weekday(Today, FirstDayOfWeek.Sunday)
            If day7 < 2 Then
                day7 = 7
            Else
                day7 -= 1
            End If
            yr = Year(Today)
            datestr = dow(day7) & "   " & Mons(mnth - 1) & " " & CStr(day31) & ", " & CStr(yr)
            DateLab.Text = datestr
        Catch
            ' Fallback values keep the date fields in range if reading the date fails part way.
            If mnth = 0 Then
                mnth = 1
                If day31 = 0 Then
                    day31 = 1
                End If
            End If
            If day7 = 0 Then
                day7 = 1
                If yr = 0 Then
                    yr = 2008
                End If
            End If
            DateLab.Text = "<<date error>>"
        End Try
    End Sub
    Private Sub IntroBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroBox.Click
        IntroBox.Visible = False
        EDNlab.Location = New Point(cprtX, cprtY - 25)
        EDNlab.ForeColor = edncolor2
        versionLabel.Location = New Point(verX, verY)
        DataVerLab.Location = New Point(DverX, DverY)
        copyrt.Location = New Point(cprtX, cprtY)
        DemoLab.Location = New Point(demoX, demoY)
        versionLabel.BackColor = vercolor
        versionLabel.ForeColor = colorB
        DataVerLab.BackColor = vercolor
        DataVerLab.ForeColor = colorB
        copyrt.BackColor = bacolor
        copyrt.ForeColor = cprtcolor
    End Sub
    ''' <summary>
    ''' Reverses IntroBox_Click, restoring the intro-page positions and colors; used at load and
    ''' from the Help menu.
    ''' </summary>
    Private Sub IntroBox_Init()
        IntroBox.Visible = True
        EDNlab.Location = New Point(79, 110)
        EDNlab.ForeColor = edncolor1
        versionLabel.Location = New Point(270, 288)
        DataVerLab.Location = New Point(270, 308)
        copyrt.Location = New Point(221, 341)
        DemoLab.Location = New Point(DdemoX, DdemoY)
        versionLabel.BackColor = introcolor
        versionLabel.ForeColor = colorB
        DataVerLab.BackColor = colorW
        DataVerLab.ForeColor = colorB
        copyrt.BackColor = introcolor
        copyrt.ForeColor = colorB
    End Sub
#End Region

#Region " general purpose sub-routines "
    ''' <summary>
    ''' Clamps dd in place to the range -x to x; e.g. 12 with x = 5 becomes 5.
    ''' </summary>
    Private Sub limra(ByRef dd As Short, ByVal x As Byte)
        ' limits absolute values of vars
        If dd < -x Then
            dd = -x
        ElseIf dd > x Then
            dd = x
        End If
    End Sub
    ''' <summary>
    ''' Clamps dd in place to 0 to x; e.g. ListBox1 clamps a section index of 20 to Cmax(0) = 16.
    ''' </summary>
    Private Sub limra0(ByRef dd As Short, ByVal x As Byte)
        ' limits absolute values of vars
        If dd < 0 Then
            dd = 0
        ElseIf dd > x Then
            dd = x
        End If
    End Sub
    ''' <summary>
    ''' Returns a clamped copy (dd is ByVal) and leaves in ccx whether clamping happened; e.g. 300
    ''' gives 255 with ccx True.
    ''' </summary>
    Private Function limbyt(ByVal dd As Short) As Object
        If dd < 0 Or dd > 255 Then
            ccx = True
        Else
            ccx = False
        End If
        If dd < 0 Then
            dd = 0
        ElseIf dd > 255 Then
            dd = 255
        End If
        Return dd
    End Function
    ''' <summary>
    ''' Makes dd non-negative in place and records the original sign, -1 or 1, in the sign field.
    ''' </summary>
    Private Sub abs(ByRef dd As Short)
        If dd < 0 Then
            dd = -dd
            sign = -1
        Else
            sign = 1
        End If
    End Sub
    ''' <summary>
    ''' Adds one leading zero below 10: 7 gives "07", 12 stays "12"; the comparison is late-bound on
    ''' the original value.
    ''' </summary>
    Private Function pad0(ByVal dd As Object) As Object
        Dim s As String
        s = CType(dd, String)
        If dd < 10 Then
            s = "0" & s
        End If
        Return s
    End Function
    Private Function getcode(ByVal xs As String) As Object
        '### use this if allowing numeric codes
        ' Parses characters 1 and 2, so xs needs at least three characters.
        Return CType(csh0(xs.Substring(1, 2)), Short)
    End Function
    ''' <summary>
    ''' Returns -3 for an empty string, -2 when it does not convert to Short, otherwise the number;
    ''' e.g. getcode on "#12x" parses "12" and returns 12.
    ''' </summary>
    Private Function csh0(ByVal xs As String) As Object
        '###  not using numeric codes
        If xs = "" Then
            Return -3
        End If
        Dim z As Short
        Try
            z = CType(xs, Short)
        Catch
            z = -2
        End Try
        Return z
    End Function
    ''' <summary>
    ''' True when xs converts to Byte without an exception; the result is also left in cc.
    ''' </summary>
    Private Function isByte(ByVal xs As String) As Object
        Try
            Dim x As Byte
            x = CType(xs, Byte)
            cc = True
        Catch
            cc = False
        End Try
        Return cc
    End Function
    ''' <summary>
    ''' True only for a one-character string that compares equal to one of the digits 0 to 9; the
    ''' result is also left in cc.
    ''' </summary>
    Private Function isdig(ByVal xs As String) As Object
        Dim v As Byte
        cc = False
        If xs.Length <> 1 Then
            Return cc
        End If
        For v = 0 To 9
            If xs = v Then
                cc = True
                Exit For
            End If
        Next
        Return cc
    End Function
    ''' <summary>
    ''' Empty input is False; otherwise every character must pass isdig, stopping at the first that
    ''' fails.
    ''' </summary>
    Private Function isnum(ByVal xs As String) As Object
        If xs = "" Then
            Return False
        End If
        cc = True
        For v As Byte = 0 To xs.Length - 1
            If Not isdig(xs.Substring(v, 1)) Then
                cc = False
                Exit For
            End If
        Next
        Return cc
    End Function
    ''' <summary>
    ''' Sets ww to sign*(|a|+n)/(|a|*(n+1)), with 0 when either input is 0; e.g. a = 2, n = 3 gives
    ''' 5/8 = 0.625, and a = -2 gives -0.625.
    ''' </summary>
    Private Sub dimsh(ByVal a As Short, ByVal n As Short) ' dimensionless short
        If a = 0 Or n = 0 Then
            ww = 0
            Exit Sub
        End If
        If a < 0 Then
            a = -a
            sign = -1
        Else
            sign = 1
        End If
        ww = _
        Me.sign * (a + n) / _
        (a * (n + 1))
    End Sub
    ''' <summary>
    ''' Sums ar(0) through ar(n) into the shared x, returns it, and uses the class counter i.
    ''' </summary>
    Private Function sumar(ByVal ar() As Byte, ByVal n As Byte) As Object ' n=#_of_elements_of_arry-1
        x = 0
        For i = 0 To n
            x += ar(i)
        Next
        Return x
    End Function
    ''' <summary>
    ''' Returns a new array of ln+1 slots with the first ln copied, e.g. ln = 3 copies indexes 0 to
    ''' 2; with ln below 2 the same array is returned, not a copy.
    ''' </summary>
    Private Function cpyarb(ByRef ar() As Byte, ByVal ln As Byte) As Object ' ln=#_of_elements_of_arry, ar()=byte array
        Dim ar2(ln) As Byte
        If ln < 2 Then
            Return ar
        End If
        For ii As Byte = 0 To ln - 1
            ar2(ii) = ar(ii)
        Next
        Return ar2
    End Function
    Private Function cpyars(ByRef ar() As String, ByVal ln As Byte) As Object ' ln=#_of_elements_of_arry, ar()=string array
        Dim ar2(ln) As String
        If ln < 2 Then
            Return ar
        End If
        For ii As Byte = 0 To ln - 1
            ar2(ii) = ar(ii)
        Next
        Return ar2
    End Function
    ''' <summary>
    ''' Copies row nn, groups 0 to ln-1, into the shared xars and returns that buffer itself, so the
    ''' next convar or xtract overwrites what a caller holds. On an exception it alerts and returns
    ''' Nothing.
    ''' </summary>
    Private Function convar(ByRef ar(,) As String, ByVal ln As Short, ByVal nn As Byte) As Object
        ' array converter for string 2D array; ln=#_of_elements_of_arry
        Dim ii As Short
        Try
            For ii = 0 To ln - 1
                xars(ii) = ar(nn, ii)
            Next
            Return xars
        Catch ex As Exception
            dialert("error in convar: ii=" & CStr(ii) & "; nn=" & CStr(nn) & Chr(13) & Chr(10) & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Each clean* helper first raises a diagnostic box, shown only when REL is False.
    ''' </summary>
    Private Function clean(ByVal xst As String) As Integer 'clean a* entry ---numeric out
        dialert("called 'clean%'")
        If xst.StartsWith("%") Then
            xst = xst.Remove(0, 3) & "*"
        End If
        Return CType(xst, Integer)
    End Function

    ''' <summary>
    ''' Trims trailing "*" and then trailing "+", so "ab+*" becomes "ab" but "ab*+" becomes "ab*".
    ''' </summary>
    Private Function cleanEnd(ByVal xst As String) As Object 'clean * and + entries
        dialert("called 'cleanEnd'")
        xst = xst.TrimEnd(CType("*", Char))
        xst = xst.TrimEnd(CType("+", Char))
        Return xst
    End Function
    ''' <summary>
    ''' Drops the first three characters when the text starts with "%", then trims trailing "*" and
    ''' "+" runs in that order.
    ''' </summary>
    Private Function cleanall(ByVal xst As String) As Object 'clean % and * entry
        dialert("called 'cleanall'")
        If xst.StartsWith("%") Then
            xst = xst.Remove(0, 3)
        End If
        If xst.EndsWith("*") Then
            xst = xst.TrimEnd(CType("*", Char))
        End If
        If xst.EndsWith("+") Then
            xst = xst.TrimEnd(CType("+", Char))
        End If
        Return xst
    End Function
    ''' <summary>
    ''' Strips any leading mix of spaces and hyphens, e.g. " - word" becomes "word".
    ''' </summary>
    Private Function cleanSp(ByVal xst As String) As Object 'clean space & hyphen from begin
        dialert("called 'cleanSp'")
        xst = xst.TrimStart(New Char() {" "c, "-"c})
        Return xst
    End Function
    ''' <summary>
    ''' For each of . , ' and - in turn, removes occurrences one at a time, up to WGmax+1 (30) of
    ''' each; e.g. "o'clock." becomes "oclock". search applies it to both sides, so they compare
    ''' alike.
    ''' </summary>
    Private Function cleanpunc(ByVal xst As String) As Object
        Dim d, c As Byte
        Dim c1 As Short
        Dim pk() As String = New String() {".", ",", "'", "-"}
        d = 0
        While d < 4
            For c = 0 To WGmax
                c1 = CType(xst.IndexOf(pk(d)), Short)
                If c1 < 0 Then
                    Exit For
                End If
                xst = xst.Remove(c1, 1)
            Next
            d += 1
        End While
        Return xst
    End Function
    ''' <summary>
    ''' Each round finds " vs." and keeps "," plus the text from five characters past its start, at
    ''' most 12 rounds; e.g. "a vs. b" becomes ",b".
    ''' </summary>
    Private Function cleanVs(ByVal xst As String) As Object
        'cleans "vs."
        Dim c As Byte
        Dim d As Short
        c = 0
        While c < 12
            d = CType(xst.IndexOf(" vs."), Short)
            If d < 0 Then
                Exit While
            End If
            xst = "," & xst.Substring(d + 5)
            c += 1
        End While
        Return xst
    End Function
    ''' <summary>
    ''' Short position label used in diagnostic messages.
    ''' </summary>
    Private Function identity() As Object
        Return "cat=" & CStr(catnum) & ", sec=" & CStr(secnum) & ", WG=" & CStr(WGnum)
    End Function
    ''' <summary>
    ''' Splits a group line into words in xars using the current category's delimiter, sets xlen and
    ''' cc True once the last word is reached, and gives zero words for lines starting "&lt;*". E.g.
    ''' in category 0, "bare, bear" yields "bare" and "bear" with xlen 2.
    ''' </summary>
    Private Sub xtract(ByVal xst As String, ByVal mx As Byte)
        ' extracts up to mx+1 words out of xst, creating up to mx+1 new substrings, assigned to
        ' xars(), xlen=# of total words; mx=maximum word number
        ' note that words in list are separated by ", "
        If xst.StartsWith("<*") Then
            cc = True
            xlen = 0
            Exit Sub
        End If
        cc = False
        Dim f, x As Short
        Dim c, d, flag, wn As Byte
        Dim slash As Boolean
        Dim str, str2 As String
        ' slash is True for comma-delimited categories; d is the delimiter length removed after
        ' each word.
        flag = Cdel(catnum)
        slash = flag = 1
        str = Cdels(flag)
        d = CType(str.Length, Byte)  ' # of delimiter chars ( (1) for ","; (3) for "vs.")
        c = 0 ' continue sign
        count = 0  ' word count
        ' A line starting with "(" whose ")" is followed by "-" or a space keeps the text up to
        ' the first space as item 0; chg_box later drops it from ListBox3, and srch_chk allows for
        ' it.
        If xst.StartsWith("(") Then
            ' special define first group item c=0 for continue option
            f = xst.IndexOf(")")
            str2 = xst.Substring(f + 1, 1)
            If str2 = "-" Or str2 = " " Then
                f = xst.IndexOf(" ")
                xars(0) = xst.Substring(0, f)
                xst = xst.Substring(f + 1)
                c = 1
            End If
        ElseIf xst.StartsWith("-") Then
            xst.TrimStart(CType("-", Char))
        ElseIf slash Then
            f = xst.IndexOf("-")
            x = xst.IndexOf(str)  ' x = delimiter location
            If f > 0 And (x > f Or x < 0) Then
                xars(0) = xst.Substring(0, f + 1)
                xst = xst.Substring(f + 2)
                c = 1
            End If
        End If
        ' Starting at c keeps a prefix or heading at index 0.
        For wn = c To mx ' loop thru # of words to extract
            f = xst.IndexOf(str) ' f = cat del location
            If f > 0 Then ' de-limiter found, etc
                str2 = xst.Substring(0, f)
                xst = xst.Remove(0, f + d)
                xst = xst.TrimStart(CType(" ", Char))
            ElseIf f = 0 Then
                str2 = ""
                xst = xst.Remove(0, d).TrimStart(CType(" ", Char)) ' past the empty word's delimiter
                dialert("null word in " & _
                     identity()(wn))
            Else ' no deli found
                xlen = wn + 1 ' total words = wn+1
                xars(wn) = xst
                cc = True
                Exit Sub
            End If
            xars(wn) = str2
        Next
        ' Reached only when more words remain after mx+1 delimited ones; cc stays False and xlen
        ' keeps its earlier value.
        dialert("too many words in group: " & identity() & "; word= " & xst)
    End Sub
    ''' <summary>
    ''' Splits at the first space for category 9; the second part keeps its leading space, e.g. "ab
    ''' cd" gives "ab" and " cd". No space leaves cc False.
    ''' </summary>
    Private Sub xtract2(ByVal xst As String) ' xtracts 2-word section cat 9
        If xst.StartsWith("<*") Then
            cc = True
            xlen = 0
            Exit Sub
        End If
        Dim f As Short
        f = CType(xst.IndexOf(" "), Short)
        If f < 0 Then
            cc = False
            Exit Sub
        End If
        xars(0) = xst.Substring(0, f)
        xars(1) = xst.Substring(f)
        xlen = 2
        cc = True
    End Sub
    ''' <summary>
    ''' Splits at the first comma and skips the comma plus the following character, so "to, too"
    ''' gives "to" and "too"; no comma leaves cc False.
    ''' </summary>
    Private Sub xtract3(ByVal xst As String) ' xtracts 2-word entries of homonym section 13
        Dim f As Short
        f = CType(xst.IndexOf(","), Short)
        If f < 0 Then
            cc = False
            Exit Sub
        End If
        xars(0) = xst.Substring(0, f)
        xars(1) = xst.Substring(f + 2)
        xlen = 2
        cc = True
    End Sub

    ''' <summary>
    ''' Characters below "A" pass through, so spaces, commas and digits keep the delimiters intact.
    ''' Every other character is shifted by 1 to 10, taken from a key digit chosen by its position:
    ''' add to encode, subtract to decode. Positions count every character, so decoding needs the
    ''' same text in the same order. E.g. a chosen digit "3" gives shift 4, so "M" (77) encodes to
    ''' "Q" (81).
    ''' </summary>
    Private Function encrypt(ByVal xst As String, ByVal encrx As Boolean) As Object
        Dim x As Byte
        Dim w As Byte
        Dim wx As Char
        Dim cm As Byte
        Dim yy As Char
        Dim six As Short = CType(xst.Length, Short) ' length of xst
        Dim ix As Short
        Dim ipi, irx As Byte ' pi, root-2 string indices
        Dim xst2 As String = ""

        Try
            For ix = 0 To six - 1
                wx = CType(xst.Substring(ix, 1), Char)
                ' An encoded character is at least one above its original, so it stays at or above
                ' "A" and is decoded again.
                If wx < "A" Then ' basic punctuation constant- not encrypted
                    xst2 &= wx
                Else
                    'actual text code 65+ (A+)
                    x = ix Mod bitXlen ' bit-string index
                    ipi = ix Mod piXlen ' pi string index
                    irx = ix Mod rXlen ' root-2 string index
                    If bitX.Substring(x, 1) = "1" Then
                        yy = CType(piX.Substring(ipi, 1), Char)
                    Else
                        yy = CType(rX.Substring(irx, 1), Char)
                    End If
                    w = cbyt.IndexOf(yy) + 1 ' numeric byte 1-10
                    If encrx Then
                        cm = (Asc(wx) + w) Mod 256 ' for encr
                    Else
                        cm = (Asc(wx) - w) Mod 256 ' for decr
                    End If

                    xst2 &= Chr(cm)
                    ' Diagnostics for output that would look like a space or comma, the characters
                    ' used as delimiters.
                    If cm = 32 Then
                        dialert("space")
                    End If
                    If cm = 44 Then
                        dialert("comma " & xst2 & wx)
                    End If
                End If
            Next ix
            Return xst2
        Catch ex As Exception
            ' On an exception the function returns Nothing after the alert and clears cc.
            Palert("error in <encrypt> - " & _
                ex.Message & Chr(13) & Chr(10) & "ix=" & CStr(ix) & "cm=" & CStr(cm))
            cc = False
        End Try
    End Function
    ''' <summary>
    ''' Decodes only when DECRFILE or FTX is set; otherwise returns the line unchanged.
    ''' </summary>
    Private Function decry(ByVal xst As String) As Object
        If (DECRFILE Or FTX) Then
            xst = CType(encrypt(xst, False), String)
        End If
        Return xst
    End Function
    ''' <summary>
    ''' Copies the seven header lines with quotes trimmed, then transforms group lines up to "###".
    ''' Lines starting "==", "--" or "@", and the section-name line after an "@" line, are copied as
    ''' they are. The direction comes from the ENCRFILE field.
    ''' </summary>
    Private Sub cryptFile(ByVal fnam As String, ByVal ende As String)
        'load backup file and create encrypted version
        Dim d As String
        Try
            FileOpen(1, fnam, OpenMode.Input)
        Catch ex As Exception
            filerr("error opening data file in <cryptFile> - " & ex.Message)
        End Try
        If ENCRFILE Then
            d = "EN"
        Else
            d = "DE"
        End If
        Try
            FileOpen(2, Wrtfile, OpenMode.Output)
            For i = 0 To 6
                xstr = LineInput(1)
                xstr = xstr.Trim(CType(quote, Char))
                If i = 1 Then
                    xstr &= " " & d & "crypted"
                End If
                ' WriteLine writes each string quoted, which is why lines read back have their
                ' quotes trimmed.
                WriteLine(2, xstr)
            Next
            cond2 = False
            Do Until EOF(1)
                xstr = LineInput(1)
                xstr = xstr.Trim(CType(quote, Char))
                If xstr = "###" Then
                    WriteLine(2, xstr)
                    Exit Do
                End If
                ' The line after an "@" line is the section name and stays plain; cond2 is cleared
                ' so only that one line is skipped.
                If cond2 Then
                    ' @ line processing, one entry
                    zstr = xstr
                    cond2 = False   ' one entry for @line
                Else
                    ' end previous entry
                    cond2 = xstr.StartsWith("@")
                    cond1 = xstr.StartsWith("==") Or xstr.StartsWith("--") Or cond2
                    If cond1 Then
                        zstr = xstr
                    Else
                        zstr = CType(encrypt(xstr, ENCRFILE), String)
                    End If
                End If
                WriteLine(2, zstr)
            Loop
        Catch ex As Exception
            filerr("error Encrypting in <cryptFile>- Ln948" & ex.Message)
        End Try
        FileClose(1)
        FileClose(2)
    End Sub
#End Region

#Region " box subroutines "
    ''' <summary>
    ''' Enables the search button with text butxt(tt) and the given color, and shows the search
    ''' options.
    ''' </summary>
    Private Sub btn_en(ByVal tt As Byte, ByVal col As Color)
        SrchBtn.Text = butxt(tt)
        SrchBtn.BackColor = col
        SrchBtn.ForeColor = colorB
        SrchBtn.Enabled = True
        SrchParmBox.Visible = True
    End Sub
    ''' <summary>
    ''' Greys out and disables the search button and hides the options.
    ''' </summary>
    Private Sub btn_dis()
        SrchBtn.ForeColor = col_txtrs
        SrchBtn.BackColor = col_rst
        SrchBtn.Enabled = False
        SrchParmBox.Visible = False
    End Sub
    ''' <summary>
    ''' Adds xst in ln-character rows, at most four; text beyond 4*ln characters is not shown. E.g.
    ''' 50 characters with ln = 21 give rows of 21, 21 and 8.
    ''' </summary>
    Private Sub wordwrap(ByRef obj As Object, ByVal xst As String, ByVal ln As Short)
        ' wrap words up to 4 ln-char lines into ListBox obj
        Dim ii As Byte
        Dim line As String
        Try
            For ii = 1 To 4
                If xst.Length > ln Then
                    line = xst.Substring(0, ln)
                    xst = xst.Substring(ln)
                    obj.Items.Add(line)
                Else
                    obj.Items.Add(xst)
                    Exit For
                End If
            Next
        Catch ex As Exception
            Palert("error in <wordwrap> -" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the box's selection and items and whitens it.
    ''' </summary>
    Private Sub resetBox(ByRef obj As Object)
        obj.SelectedIndex = -1
        obj.Items.Clear()
        obj.BackColor = colorW
    End Sub
    Private Sub resetBoxes()
        CatBox.SelectedIndex = -1
        ListBox1.SelectedIndex = -1
        ListBox2.SelectedIndex = -1
        SrchBox1.Text = ""
        rstBoxCols()
    End Sub
    ''' <summary>
    ''' Whitens all four boxes, then highlights the last selected one in colorY.
    ''' </summary>
    Private Sub rstBoxCols()
        CatBox.BackColor = colorW
        ListBox1.BackColor = colorW
        ListBox2.BackColor = colorW
        ListBox3.BackColor = colorW
        boxsel.BackColor = colorY
    End Sub
#End Region

#Region " alert boxes "
    ''' <summary>
    ''' Every alert except actperf and dialert clears cc, so showing one marks the current step as
    ''' failed; filerr also closes file number 1.
    ''' </summary>
    Private Sub filerr(ByVal msg As String)
        MsgBox(msg, vbOKOnly, "File Error!")
        FileClose(1)
        cc = False
    End Sub
    Private Sub Falert(ByVal msg As String)
        MsgBox(msg, vbOKOnly, "File Alert!")
        cc = False
    End Sub
    Private Sub Pwarn(ByVal msg As String)
        MsgBox(msg, vbOKOnly, "Warning!")
        cc = False
    End Sub
    Private Sub Palert(ByVal msg As String)
        MsgBox(msg, vbOKOnly, "Program Alert!")
        cc = False
    End Sub
    Private Sub prterr(ByVal msg As String)
        MsgBox(msg, vbOKOnly, "Print Error!")
        cc = False
    End Sub
    Private Sub actperf(ByVal msg As String)
        MsgBox(msg, vbOKOnly, "Action Performed")
        cc = True
    End Sub
    Private Sub actden(ByVal msg As String)
        MsgBox(msg, vbOKOnly, "Action Denied!")
        cc = False
    End Sub
    ''' <summary>
    ''' Shown only when REL is False, and leaves cc unchanged.
    ''' </summary>
    Private Sub dialert(ByVal msg As String)
        If Not REL Then
            MsgBox(msg, vbOKOnly, "diagnostic")
        End If
    End Sub
#End Region

#Region " data file loading routines"
    ''' <summary>
    ''' File number 1 stays open across loadhead, loadcathd, loadsechd and loadG, which read it in
    ''' sequence: the header, then for categories 0 to 9 a category header followed by sections,
    ''' each a header plus group lines.
    ''' </summary>
    Private Sub loadF(ByVal fnam As String)
        Try
            ' A failed open is reported here; loadhead's existence check or first read then fails
            ' and leaves cc False, ending the load.
            FileOpen(1, fnam, OpenMode.Input)
        Catch ex As Exception
            filerr("error opening data file in <loadF> - " & ex.Message)
        End Try
        loadhead(fnam)
        If Not cc Then
            Exit Sub
        End If
        Try
            catnum = 0
            Do
                loadcathd()
                xobj = Namobj(catnum)
                ' Reads up to secmax+1 sections; loadG sets ccatend when a section ends with a
                ' "==" line, which closes the category.
                For secnum = 0 To secmax
                    loadsechd()
                    loadG()
                    If EOOF Then
                        dialert("End of File premature")
                        cc = False
                        Exit Do
                    End If
                    If ccatend Or Not cc Then
                        Exit For
                    End If
                Next
                If Not cc Then ' bad section load
                    Exit Do
                End If
                catnum += 1 ' read next category
            Loop Until catnum > 9
            FileClose(1)
            ' Counts are appended to the labels' designer text.
            wwords_lab.Text &= CType(wwords, String)
            wwgps_lab.Text &= CType(wwgps, String)
            If cc Then
                xstr = ""
            Else
                xstr = "NOT "
            End If
            alertst = "Data " & xstr & "Loaded"
            ' The message appears when loading failed or in non-release builds; a successful
            ' release load is silent.
            If Not (cc And REL) Then
                actperf(alertst)
            End If
        Catch ex As Exception
            filerr("error in <loadF> sec#: " & CType(secnum, String) & " -" & ex.Message)
            cc = False
        End Try
    End Sub
    ''' <summary>
    ''' Checks the header items in order: filehead, "id=" followed by Fid, "ver=" followed by the
    ''' data version, then a "==" line, and skips three more. cc becomes True only when all checks
    ''' pass; e.g. "id=Word World data file" has "id=" removed before comparing with Fid.
    ''' </summary>
    Private Sub loadhead(ByVal fnam As String)
        cc = False
        If Not System.IO.File.Exists(fnam) Then
            filerr(fnam & "  Data File Not Found, NO DATA loaded")
            DataVerLab.Text = "Data File not found"
            Exit Sub
        End If
        Try
            Input(1, xstr)
            If xstr <> filehead Then
                filerr(Fid & " NOT Valid DRJ file")
                Exit Sub
            End If
            Input(1, xstr)
            If Not REL Then
                dialert(xstr)
            End If
            If Not xstr.StartsWith("id=") Then
                filerr(Fid & " bad id")
                Exit Sub
            End If
            xstr = xstr.Remove(0, 3)
            If xstr <> Fid Then
                filerr(xstr & " has invalid id")
                Exit Sub
            End If
            Input(1, xstr)
            If Not xstr.StartsWith("ver=") Then
                filerr(Fid & " missing data version")
                Exit Sub
            End If
            DataVer = xstr.Remove(0, 4)
            DataVerLab.Text = "Data Ver " & DataVer
            Input(1, xstr)
            If Not xstr.StartsWith("==") Then
                filerr(Fid & " missing ==")
                Exit Sub
            End If
            Input(1, xstr) ' reading leftover 3 lines- 
            Input(1, xstr)
            Input(1, xstr)
            cc = True
        Catch ex As Exception
            filerr("error in <load head> of " & Fid & " -" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the category's "@" line, its name, which must equal cats(catnum), and a closing "=="
    ''' line.
    ''' </summary>
    Private Sub loadcathd()
        cc = True
        Try
            Input(1, xstr)
            If Not xstr.StartsWith("@") Then
                filerr(Fid & " missing @code in Cat")
            End If
            Input(1, xstr)
            If xstr <> cats(catnum) Then
                filerr(Fid & " error in Cat name= " & xstr)
                Exit Sub
            End If
            Input(1, xstr)
            If Not xstr.StartsWith("==") Then
                filerr(Fid & " missing bottom ==")
                Exit Sub
            End If
        Catch ex As Exception
            filerr("error in <load cat head> of " & Fid & "- " & ex.Message)
            cc = False
        End Try
    End Sub
    ''' <summary>
    ''' Reads the "@" line, the section name and a "---" line, with quotes trimmed from each.
    ''' </summary>
    Private Sub loadsechd()
        ' load info from section header lines; set vars
        cc = True
        Try
            Input(1, xstr)
            xstr = xstr.Trim(CType(quote, Char))
            If Not xstr.StartsWith("@") Then
                filerr(Fid & " missing @code in Sec")
                Exit Sub
            End If
            ' LineInput reads the whole line, so a section name containing commas is kept intact
            ' where Input would stop at the first comma.
            xstr = LineInput(1)
            xstr = xstr.Trim(CType(quote, Char))
            secnams(catnum, secnum) = xstr
            Input(1, xstr)
            xstr = xstr.Trim(CType(quote, Char))
            If Not xstr.StartsWith("---") Then
                filerr(Fid & " missing bottom ---" & xstr)
                Exit Sub
            End If
            catlen(catnum) += 1 ' increases cat length by 1 for each section read
        Catch ex As Exception
            filerr("error in <load sec head> of " & Fid & "- " & ex.Message)
            cc = False
        End Try
    End Sub
    ''' <summary>
    ''' Stores each line of a section in the category array (or hom2) until a "==" or "---" line,
    ''' which is stored as the "##" terminator. E.g. three groups then "---" store indexes 0 to 2
    ''' and "##" at 3, and seclen becomes 3.
    ''' </summary>
    Private Sub loadG()
        Dim c As Short
        cc = True
        ' These two sections use S2max, 700 rows; HOMONYMS 4 goes to hom2 because hom rows hold
        ' only 400.
        If (catnum = 0 And secnum = 4) Or (catnum = 3 And secnum = 6) Then
            max = S2max
        Else
            max = Gpmax(catnum)
        End If

        Try
            For c = 0 To max ' max of word groups for HOMONYM
                ' loop thru all words in a section
                xstr = LineInput(1)
                xstr = xstr.Trim(CType(quote, Char))
                WGnum = c
                ' "###" ends the file and is not stored; loadF then stops.
                If xstr = "###" Then
                    EOOF = True
                    Exit For
                End If
                ccatend = xstr.StartsWith("==")
                ccx = ccatend Or xstr.StartsWith("---")
                If ccx Then
                    xstr = "##"
                Else
                    xstr = CType(decry(xstr), String)
                End If
                If catnum = 0 And secnum = 4 Then
                    hom2(0, c) = xstr
                Else
                    xobj(secnum, c) = xstr
                End If
                If ccx Then
                    Exit For
                End If
                ' xtract runs here only to count the words; its output in xars is discarded.
                xtract(xstr, WGmax)
                wwords += xlen
            Next
            seclen(catnum, secnum) = c
            wwgps += c
        Catch ex As Exception
            cc = False
            filerr("error in <loadG>, xstr, no= " & xstr & CType(c, String) & " - " & ex.Message)
        End Try
    End Sub
#End Region

#Region "catbox section-word group-word box-events"
    ''' <summary>
    ''' Fills obj with the first ln entries of ar, showing empty entries as "&lt;blank&gt;";
    ''' ListBox3 gets wrapped rows and a heading that carries the count.
    ''' </summary>
    Private Sub chg_box(ByVal ar() As String, ByVal ln As Short, ByRef obj As Object)
        obj.Items.Clear()
        matcall = False
        If ln <= 0 Then
            Exit Sub
        End If
        Dim ii As Short
        Try
            For ii = 0 To ln - 1
                xstr = ar(ii)
                If xstr = "" Then
                    xstr = "<blank>"
                End If
                If obj Is ListBox3 Then
                    wordwrap(ListBox3, xstr, 21)
                Else
                    obj.Items.Add(xstr)
                End If
            Next
            ' A "(" heading item is removed and left out of the count; e.g. a heading plus seven
            ' words shows "(7)", while five words or fewer show no count.
            If obj Is ListBox3 Then
                xstr = CType(obj.Items(0), String)
                If xstr.StartsWith("(") Then
                    ListBox3.Items.RemoveAt(0)
                    ln -= 1
                End If
                xstr = LB3init
                If ln > 5 Then
                    xstr &= Chr(13) & Chr(10) & "(" & CStr(ln) & ")"
                End If
                Box3Lab.Text = xstr
            End If
            WGnum = 0
        Catch ex As Exception
            Palert("error in <chg_box> -" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Index 10, "&lt;Search All&gt;", loads no sections because catlen(10) stays 0, and it leaves
    ''' catnum above 9 so the next search covers everything.
    ''' </summary>
    Private Sub CatBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CatBox.SelectedIndexChanged
        catnum = CType(CatBox.SelectedIndex, Byte)
        If catnum >= catmax Then
            Exit Sub ' ignore last cat in list box
        End If
        ' Continuation survives while the last search matched, as when srch_chk selects the
        ' category itself.
        srchcon = match
        If srchcon = False Then
            secnum = 0
            Smat = 0
            WGmat = 0
        End If
        xobj = Namobj(catnum)   ' set array name
        B1len = catlen(catnum)  ' cat length

        chg_box(CType(convar(secnams, B1len, catnum), String()), B1len, ListBox1) ' load new section data
        resetBox(ListBox2)
        resetBox(ListBox3)
        xcolor = catcolors(catnum)
        Box1Lab.BackColor = xcolor
        Box2Lab.BackColor = xcolor

        Box1Lab.Text = cats(catnum)
        Box2Lab.Text = LB2init

        WWlab.ForeColor = xcolor
        ' Categories 0 and 10 get white date text; the others use their category color.
        If (catnum < 1 Or catnum > 9) Then
            xcolor = colorW ' text light color- white
        End If
        DateLab.ForeColor = xcolor

        If Not srchcon Then
            btn_dis()
        End If
        boxsel = CatBox
        rstBoxCols()
    End Sub
    ''' <summary>
    ''' The previous section is kept in u so a demo refusal can restore it.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim u As Short = B1num ' the section in force, kept if the demo refuses the new one
        B1num = CType(ListBox1.SelectedIndex, Short)
        If B1num < 0 Then
            Exit Sub
        End If
        If Not matcall Then ' i.e., not called from srch_chk
            srchcon = False
        End If
        limra0(B1num, Cmax(catnum)) ' safety
        If DEMO Then
            cc = True
            ' Allowed demo sections are coded as 20*catnum+section; e.g. category 2 section 1 is
            ' 41 and allowed, while category 0 section 4 is 4 and refused.
            Select Case 20 * catnum + B1num
                Case 0 To 3, 5, 6, 14, 20, 41, 61, 66, 80, 86, 100 To 105, 120 To 125, 140, 162, 180 To 184
                Case Else
                    cc = False
            End Select
            If Not cc Then
                Demo_sub(2) ' 'Leaving this section' is inhibited
                B1num = u
                Exit Sub
            End If
        End If
        secnum = CType(B1num, Byte)
        If B1num > Cmax(catnum) Then
            dialert("LBox1: B1len= " & CType(B1len, String))
            Exit Sub
        End If
        B2len = seclen(catnum, B1num)
        xobj = Namobj(catnum)
        ' HOMONYMS section 4 is row 0 of hom2, so B1num is set to 0; ListBox2's handler then reads
        ' xobj(0, group) from hom2.
        If catnum = 0 And B1num = 4 Then
            xobj = hom2 : B1num = 0
        End If
        chg_box(CType(convar(xobj, B2len, B1num), String()), B2len, ListBox2)
        ' Label shows the section name with its group count, e.g. "Name(12)".
        Box2Lab.Text = CType(ListBox1.SelectedItem & "(" & CStr(B2len) & ")", String)
        resetBox(ListBox3)
        boxsel = ListBox1
        rstBoxCols()
    End Sub
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        B2num = CType(ListBox2.SelectedIndex, Short)
        If B2num < 0 Then
            Exit Sub
        End If
        ' xobj and B1num were set by ListBox1's handler for the section whose groups are listed.
        xstr = CType(xobj(B1num, B2num), String) ' string in ListType on Level 2
        ' Category 9 splits at the first space and HOMONYMS section 13 at the comma; every other
        ' group goes through xtract with its category delimiter.
        If catnum = 9 Then
            xtract2(xstr)
        ElseIf catnum = 0 And B1num = 13 Then
            xtract3(xstr)
        Else
            xtract(xstr, WGmax)
        End If
        If cc Then
            chg_box(xars, xlen, ListBox3) ' load new section data
        End If
        boxsel = ListBox2
        rstBoxCols()
    End Sub
    Private Sub SrchBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrchBox1.TextChanged
        srchstr = SrchBox1.Text
        ResltLab.Visible = False
        SrchBox1.BackColor = colorY
        ' One character is too short to search, so the button stays disabled.
        If srchstr.Length < 2 Then ' not worth searching
            btn_dis()
            SrchMsg.Visible = False
        Else
            btn_en(1, colorO)  ' turn on search button
        End If
    End Sub
    ''' <summary>
    ''' Applies the options to the search text the same way search applies them to each entry, picks
    ''' a scope, runs the search, then lets srch_chk show the result.
    ''' </summary>
    Private Sub SrchBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrchBtn.Click
        srchstr = SrchBox1.Text
        SrchBtn.Enabled = False
        ResltLab.Visible = True
        ResltLab.Text = "..."
        ResltLab.BackColor = col_rst
        SrchMsg.Visible = True

        ' An unchecked item converts to False; checked or indeterminate converts to True.
        parm0 = CType(SrchParmBox.GetItemCheckState(0), Boolean) ' starts with
        parm1 = CType(SrchParmBox.GetItemCheckState(1), Boolean) ' ends with
        parm2 = CType(SrchParmBox.GetItemCheckState(2), Boolean) ' match case
        parm3 = CType(SrchParmBox.GetItemCheckState(3), Boolean) ' omit punc
        If Not parm2 Then
            srchstr = srchstr.ToLower()
        End If
        If parm3 Then
            srchstr = CType(cleanpunc(srchstr), String)
        End If

        ' determine searchtype (whole category=0, section=1, etc)
        If catnum > 9 Or (srchcon And srchtyp = 0) Then
            srchtyp = 0
            srchtxt = "ALL categories"
            SrchMsg.Text = "Searching " & srchtxt & dots
            srchall()
        ElseIf (srchcon And srchtyp = 1) Or Not srchcon And boxsel Is CatBox Then
            srchtyp = 1
            srchtxt = "Category= " & cats(catnum)
            SrchMsg.Text = "Searching " & srchtxt & dots
            srchcat()
        Else ' srchtyp = 2 or srchtyp=1
            srchtyp = 2
            srchtxt = "Section= " & cats(catnum) & "/" & secnams(catnum, secnum)
            SrchMsg.Text = "Searching " & srchtxt & dots
            ' search derives its own start from srchcon and WGmat, so u only repeats that choice.
            Dim u As Short
            If srchcon Then
                u = CType(WGmat + 1, Short)
            Else
                u = 0
            End If
            search(u)
        End If
        srch_chk()
    End Sub
    ''' <summary>
    ''' Starts at the current category when continuing, otherwise at 0, and runs srchcat for each
    ''' until one matches; with no match catnum ends at 10.
    ''' </summary>
    Private Sub srchall()
        Dim u As Byte
        If srchcon Then
            u = catnum
        Else
            u = 0
        End If
        catnum = u
        Do While catnum <= 9
            srchcat()
            If match Then
                srchcon = True
                Exit Do
            End If
            catnum += 1
        Loop
    End Sub
    ''' <summary>
    ''' Scans sections up to Cmax(catnum); when continuing, it starts at the matched section Smat,
    ''' after the matched group, and the sections after it start at their first group.
    ''' </summary>
    Private Sub srchcat()
        CSmax = Cmax(catnum)
        Dim u As Short
        Dim v As Byte
        If srchcon Then
            v = Smat
            u = CType(WGmat + 1, Short)
        Else
            v = 0 : u = 0
        End If
        For secnum = v To CSmax
            search(u)
            If match Then
                srchcon = True
                Exit Sub
            End If
            ' Cleared after each section without a match, so the next section starts at group 0,
            ' since search takes its start from srchcon.
            srchcon = False
        Next
    End Sub
    ''' <summary>
    ''' After a match, moves the selections to the matched category (all-scope only), section
    ''' (unless section scope) and group, then splits matchstr again to find the word's index and
    ''' turns it into a ListBox3 row.
    ''' </summary>
    Private Sub srch_chk()
        Dim w As Short
        Dim v, r As Short
        Dim word As String = ""
        If match Then
            xstr = "Match"
        Else
            xstr = "NO Match"
        End If
        If Not REL Then
            dialert(xstr)
        End If
        If Not match Then
            nomatch()
            Exit Sub
        End If
        If Not cc Then
            Palert("Error in <srch_chk Ln1330>: cc" & word)
            nomatch() ' no match- 
        End If

        ResltLab.Text = "MATCH"
        ResltLab.BackColor = col_mat
        If srchcon Then
            SrchMsg.Text &= cont
            SrchBtn.Enabled = True
        End If
        ' The demo shows that there is a match but does not move the selections.
        If [DEMO] Then  ' *demo stops auto advance at match
            Demo_sub(3)
            Exit Sub
        End If
        Try
            'list box manipulations to advance to match
            matcall = True ' match call - to stop calls back here from enabled box event dpwn
            If srchtyp = 0 Then ' if srch_all
                CatBox.SelectedIndex = catnum
            End If
            If Smat > Cmax(catnum) Then
                Palert("Error in <srch_chk>: Smat too large")
            Else
                If srchtyp < 2 Then
                    ListBox1.SelectedIndex = Smat
                End If
                If Not REL Then
                    dialert("WGmat=" & CType(WGmat, String))
                End If
                ' Guards the group index against the section's loaded group count.
                If WGmat > seclen(catnum, Smat) Then
                    Palert("Error in <srch_chk Ln1342>: WGmat too large")
                    Exit Sub
                End If
                ListBox2.SelectedIndex = WGmat
            End If

            'gather result from permanent xstr into temporary xar string array
            If catnum = 0 And Smat = 13 Then ' split as ListBox2's handler splits it for ListBox3
                xtract3(matchstr)
            ElseIf catnum < 9 Then
                xtract(matchstr, WGmax)
            Else
                xtract2(matchstr)
            End If
            If Not cc Then
                Palert("Error in <srch_chk Ln1347>: xtract")
                matchstr = "error"
                Exit Sub
            End If
            If xlen > S2max Then
                Palert("Error in <srch_chk Ln1348>: xtract- xlen too large")
            End If
            'find match combo word in xar, get its index
            For w = 0 To xlen - 1
                word = xars(w)
                'locate combo word in xar
                If word.IndexOf(srchstr) >= 0 Then
                    matchstr = word
                    match = True
                    If REL Then
                        Exit For '###  handles both cases, but adds delay
                    End If
                    dialert("found=" & word)
                    Exit For
                End If
            Next
            ' w equals xlen only when the loop finished without finding a word.
            If w >= xlen Then ' match not found in xar
                Palert("Error in <srch_chk>: can't locate MATCH in List Box")
                Exit Sub
            End If
            'exchange match word in permanent xstr to match one in new xar, get w-locn of seclector box
            If catnum = 0 And Smat = 4 Then
                xstr = hom2(0, WGmat)
            Else
                xobj = Namobj(catnum)
                xstr = CType(xobj(Smat, WGmat), String)
            End If
            If xstr = "" Then
                Palert("Error in <srch_chk>: null match string")
                cond1 = True
            Else
                cond1 = False
            End If
            ' ListBox3 wraps each word at 21 characters, up to four rows, so a longer word before the
            ' match moves its row down; e.g. a 30-character word takes two rows.
            For v = 0 To w - 1
                r += CType(Math.Min(3, (xars(v).Length - 1) \ 21), Short)
            Next
            w += r
            ' chg_box removed the "(" heading row, so rows shift up by one; e.g. a heading plus a
            ' match at word index 2, with no long words, selects row 1.
            If Not cond1 And xstr.StartsWith("(") And w > 0 Then
                w -= 1 ' adjustment on 'first word' index
            End If


            ListBox3.SelectedIndex = w ' set final selector box
            'end of search and adjustments
            rstBoxCols()
            SrchBox1.BackColor = colorW
            SrchBtn.Enabled = True
            SrchBtn.BackColor = colorO
            srchcon = True
        Catch ex As Exception
            Palert("error in <srch_chk> -" & ex.Message & Chr(13) & Chr(10) & "ix=" & CStr(w))
        End Try
    End Sub
    ''' <summary>
    ''' Resets continuation so the next click starts a new search from the first group.
    ''' </summary>
    Private Sub nomatch()
        btn_dis()
        WGmat = 0 ' restart next search at beginning
        srchcon = False  ' set next search NOT continue
        ResltLab.Text = "NO  MATCH"
        ResltLab.BackColor = col_bad
        SrchMsg.Text = "Done Searching " & srchtxt
    End Sub
    ''' <summary>
    ''' Scans the word groups of catnum/secnum for srchstr as a substring, or at the start or end
    ''' of a word as parm0 and parm1 ask, after cleanpunc when parm3 is set, and stops at the "##"
    ''' terminator, a blank entry or Gmax. On a match it records matchstr, WGmat and Smat and sets
    ''' match and cc.
    ''' </summary>
    Private Sub search(ByVal gg As Object)
        Dim u As Short
        Dim w As String
        Dim w2, s2 As String
        cc = False
        match = False
        If Not REL Then
            dialert("cat=" & CStr(catnum) & Chr(13) & Chr(10) & "sec=" & CStr(secnum))
        End If

        ' The argument is replaced: the start is WGmat+1 when continuing and 0 otherwise.
        If srchcon Then
            gg = WGmat + 1
        Else
            gg = 0
        End If
        Try
            ' HOMONYMS section 4 is read from row 0 of hom2, with cond2 selecting that row below.
            If catnum = 0 And secnum = 4 Then
                cond2 = True
                xobj = hom2
                Gmax = S2max
            Else
                cond2 = False
                xobj = Namobj(catnum)
                Gmax = Gpmax(catnum)
                If catnum = 3 And secnum = 6 Then ' vowel section 6 is loaded up to S2max, as in loadG
                    Gmax = S2max
                End If
            End If

            WGnum = CType(gg, Short)
            Do While WGnum <= Gmax
                If cond2 Then
                    u = 0
                Else
                    u = secnum
                End If
                w = CType(xobj(u, WGnum), String)
                ' The "##" terminator and a blank entry both end the section's groups.
                If w = "##" Then
                    Exit Do
                End If
                If w = "" Then
                    dialert("blank, WGnum=" & CStr(WGnum))
                    Exit Do
                End If
                If Not parm2 Then ' ignore cases
                    w = w.ToLower()
                End If
                If parm3 Then ' omit punc
                    w = CType(cleanpunc(w), String)
                End If
                ' starts with: the text begins a word, at the start or after a space; ends with: it
                ' ends one, at the end or before a comma or a space; both: a whole word
                w2 = w
                s2 = srchstr
                ' With both options, "bear" is tested as " bear " against " bare  bear ", which
                ' matches, while " forbear " does not.
                If parm0 Then
                    w2 = " " & w2
                    s2 = " " & s2
                End If
                If parm1 Then
                    w2 = w2.Replace(",", " ") & " "
                    s2 &= " "
                End If
                If w2.IndexOf(s2) >= 0 Then ' srchstr= searched substring
                    ' matchstr holds the entry as compared: lowercased when case is ignored, and
                    ' without punctuation under omit punc.
                    matchstr = w
                    WGmat = WGnum
                    Smat = secnum
                    match = True
                    cc = True
                    Exit Sub
                End If
                WGnum += 1
            Loop
            ' Reached when no group matched; match and matchstr are cleared for srch_chk.
            match = False
            matchstr = ""
        Catch ex As Exception
            Palert(ex.Message & Chr(13) & Chr(10) & "Cat=" & CType(catnum, String) & _
            "; Sec=" & CStr(secnum) & "; Gp=" & CStr(WGnum))
        End Try
    End Sub
#End Region

#Region "other individual subroutines"
    ''' <summary>
    ''' Shows the demo refusal message for code 1 (file functions), 2 or 4 (word section) or 3 (full
    ''' search).
    ''' </summary>
    Private Sub Demo_sub(ByVal nn As Byte)
        Select Case nn
            Case 1
                xstr = "these File functions"
            Case 2
                xstr = "this word section"
            Case 3
                xstr = "a complete word search"
            Case 4
                xstr = "this word section - YET"
        End Select
        MsgBox("Demo does not include " & xstr, vbOKOnly, "DEMO Alert")
    End Sub
    'create the image for printing
    Private Sub PrintDocument1_PrintPage( _
        ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintDocument1.PrintPage
        ' Case 1 captures the form and draws it at the page origin; case 2 draws printstr in
        ' Courier New 11 at (35, 50).
        Select Case Ptyp
            Case 1
                CaptureScreen()
                e.Graphics.DrawImage(memoryImage, 0, 0)
            Case 2
                e.Graphics.DrawString(printstr, _
                    New Font("Courier New", 11, FontStyle.Regular), Brushes.Black, 35, 50)
        End Select
    End Sub

    'capture the current screen image, for printing
    Private Sub CaptureScreen()
        ' The bitmap is sized to the whole form but BitBlt copies only the client area from the
        ' form's device context.
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If Not IsNothing(memoryImage) Then
            memoryImage.Dispose() ' the previous capture
        End If
        ' Creating the bitmap from myGraphics gives it the screen's resolution.
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        Dim dc1 As IntPtr = myGraphics.GetHdc
        Dim dc2 As IntPtr = memoryGraphics.GetHdc
        BitBlt(dc2, 0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, dc1, 0, 0, 13369376)
        ' Both device contexts are released before their Graphics objects are disposed, since a
        ' Graphics cannot be used while its HDC is held.
        myGraphics.ReleaseHdc(dc1)
        memoryGraphics.ReleaseHdc(dc2)
        myGraphics.Dispose()
        memoryGraphics.Dispose()
    End Sub

    'the winapi function to take a "snapshot" of the form
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, _
        ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, _
        ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    ''' <summary>
    ''' Shows the print dialog with fresh printer settings; Print raises PrintPage, which draws
    ''' according to Ptyp, and the dialog's cancel path reports through Palert.
    ''' </summary>
    Private Sub Prints()
        ' print dialog box allow setting up printing and screen capture
        Try
            Me.PrintDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings
            If Me.PrintDialog1.ShowDialog() = _
                System.Windows.Forms.DialogResult.OK Then
                'report to user if printing was successful
                Me.PrintDocument1.Print()
                actperf("Print done")
            Else
                Palert("Print Cancel")
            End If
        Catch ex As Exception
            prterr(ex.Message)
        End Try
    End Sub
#End Region

#Region "menu item routines"
    ''' <summary>
    ''' Prints a capture of the form; refused in the demo.
    ''' </summary>
    Private Sub MenuItemF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemF1.Click
        If DEMO Then
            Demo_sub(1)
            Exit Sub
        End If
        Ptyp = 1
        Prints()
    End Sub
    ''' <summary>
    ''' Sends each of ListBox2's first two rows through Prints as its own text print job; refused in
    ''' the demo.
    ''' </summary>
    Private Sub MenuItemF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemF2.Click
        If DEMO Then
            Demo_sub(1)
            Exit Sub
        End If
        xstr = CType(xobj(B1num, B2num), String) ' string in ListType on Level 2
        For ix = 0 To 1
            printstr = CType(ListBox2.Items(ix), String)
            Ptyp = 2
            Prints()
        Next
    End Sub
    ''' <summary>
    ''' Opens a FormH window only when the guide file exists in the working directory, otherwise
    ''' shows a message.
    ''' </summary>
    Private Sub MenuItemH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemH1.Click
        Dim obj As New FormH
        If System.IO.File.Exists("WW-user_guide.txt") Then
            obj.Show()
        Else
            MsgBox("User Guide file not found; please read the User Guide on the BranoBex web site.", vbOKOnly, "Help Alert!")
        End If
    End Sub
    ''' <summary>
    ''' Opens a FormL window only when the license file exists in the working directory.
    ''' </summary>
    Private Sub MenuItemH2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemH2.Click
        Dim obj As New FormL
        If System.IO.File.Exists("BranoBex-EULA.txt") Then
            obj.Show()
        Else
            MsgBox("EULA file not found; please read the license on the BranoBex web site.", vbOKOnly, "Help Alert!")
        End If
    End Sub
    ''' <summary>
    ''' Shows the intro page again with its label layout.
    ''' </summary>
    Private Sub MenuItemH3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemH3.Click
        IntroBox_Init()
    End Sub
    Private Sub MenuItemH4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemH4.Click
        MsgBox("Please read the 'About' text file on the BranoBex web site:" & Chr(13) & Chr(10) & _
            "http://www.drjeffsoftware.example/News/About_BranoBexSoftware.txt", vbOKOnly, "Help Alert!")
    End Sub
    ''' <summary>
    ''' The message text depends on DEMO; the link line is appended in both cases.
    ''' </summary>
    Private Sub MenuItemH5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemH5.Click
        If DEMO Then
            wstr = "Buy this App on the BranoBex web site here:"
        Else
            wstr = "You should have already purchased this App!" & Chr(13) & Chr(10) & _
                "To pay for it, or to buy another copy, go here:"
        End If
        wstr &= Chr(13) & Chr(10) & "http://www.drjeffsoftware.example/Educ8_prods.html"
        MsgBox(wstr, vbOKOnly, "Help Alert!")
    End Sub
#End Region
End Class
