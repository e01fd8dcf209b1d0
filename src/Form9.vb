' Declares a Windows Forms form made of a main menu and a context menu, many menu items, a status
' bar with two panels, a progress bar, a text box, a label, three buttons, three radio buttons, a
' tooltip and an open-file dialog. It also keeps a large set of Integer, Long and String fields
' that persist for the life of each form instance. Any member of the class can read or change
' these fields. A value written by one event handler therefore stays visible to every later
' handler on the same form until it is overwritten.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Has no initializer, so it stays Nothing until something assigns a container to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any member with a matching Handles clause attach to this control's events
    ''' when the field is assigned. Assigning a different control detaches those handlers from the
    ''' old one. The same holds for every WithEvents field here. ProgressBar.Value must stay within
    ''' Minimum to Maximum, which default to 0 and 100, or setting it throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' The MenuItem fields are declared in an order unrelated to their numeric suffixes. For
    ''' example, 21 comes before 46 and 20, so find an item by name rather than by position in this
    ''' list.
    ''' </summary>
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem71 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItem60 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem70 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem69 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem56 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem63 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One of two menu containers on the form; MainMenu1 is the other.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem64 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem68 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem65 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem81 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem82 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem47 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declared separately from StatusBarPanel1, and listed before it.
    ''' </summary>
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem51 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem52 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem53 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem54 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem61 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem62 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem66 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem67 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem72 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem74 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem76 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem77 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem78 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem79 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem80 As System.Windows.Forms.MenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents MenuItem83 As System.Windows.Forms.MenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MenuItem84 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' An OpenFileDialog returns its chosen path only after ShowDialog returns DialogResult.OK.
    ''' Otherwise its FileName property keeps whatever it held before.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem73 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem57 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' Radio buttons that share a parent container clear one another when AutoCheck is on, which is
    ''' the default. At most one of the three is then checked at a time.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem75 As System.Windows.Forms.MenuItem

#End Region

    ''' <summary>
    ''' A class-level Dim is a private instance field. Numeric fields start at 0 and String fields
    ''' start at Nothing. Unlike locals, they keep their values between calls.
    ''' </summary>
    Dim ABCny As Integer
    Dim BASHO As Integer
    Dim CAD As String
    Dim DAMI As String
    Dim KETUMOOD As String
    Dim DIMSCALE As Integer
    Dim ENDNO As Integer
    ''' <summary>
    ''' HANKEI is a Long while HANKEIR is an Integer. If a Long above 2,147,483,647 is assigned to
    ''' an Integer, the narrowing conversion throws OverflowException instead of truncating. For
    ''' example, assigning 3,000,000,000 fails this way.
    ''' </summary>
    Dim HANKEI As Long
    Dim HANKEIR As Integer
    Dim KAZUB As Integer
    Dim KAZUC As Integer
    ''' <summary>
    ''' Short names such as i, ii and ix are fields rather than locals. Two methods that both use
    ''' one of them share the same storage. A method that calls another can find the value changed
    ''' when control returns.
    ''' </summary>
    Dim i As Long
    Dim IDOUX As Long
    Dim IDOUY As Long
    Dim ii As Long
    Dim ix As Long
    Dim JIKAZU As Integer
    ''' <summary>
    ''' JUFUKU and DOJUFUKU are separate fields, so writing one leaves the other untouched.
    ''' </summary>
    Dim JUFUKU As String
    Dim DOJUFUKU As String
    Dim KAKKO As String
    Dim KAUNT As Long
    Dim KAZU As Long
    Dim KAZUDA As Integer
    Dim KENSUTU As Long
    Dim KENSUTUA As Long
    Dim KETU As String
    Dim KITI As Integer
    Dim KINJI As String
    Dim KINJIA As Long
    Dim KINJIB As Long
    Dim LIMMAX As Integer
    Dim LINEEND As Integer
    Dim LT As Long
    Dim LINEA As String
    Dim LINEB As String
    Dim LINEC As String
    Dim MOJIA As String
    Dim MOJIB As String
    Dim MOJIDA As String
    Dim MOJIDATA As String
    Dim MOJISU As Integer
    Dim MXZA As Integer
    Dim MYZA As Integer
    Dim MOJISHITEI As String
    Dim MOJIHOUHOU As String
    Dim MITENE As Integer
    ''' <summary>
    ''' These short-named counters are Integers, unlike the Long fields i and ii. They overflow
    ''' above 2,147,483,647.
    ''' </summary>
    Dim n As Integer
    Dim NAGASA As Integer
    Dim NAGASAA As Long
    Dim NAGASAB As Long
    Dim NINI As String
    Dim nn As Integer
    Dim nnb As Integer
    Dim nnn As Integer
    Dim nk As Long
    Dim nm As Long
    Dim nx As Integer
    Dim ny As Integer
    Dim PASDA As Integer
    Dim PLKAZU As Integer
    Dim pl As Integer
    Dim SENMARU As String
    Dim SHEETNAME As String
    Dim TAYO As String
    Dim XA As Long
    Dim XARU As Long
    Dim XDATA As Long
    Dim XDOKODA As Long
    Dim XKA As Integer
    Dim XL As Long
    Dim XLINEEND As Long
    Dim XLLMAX As Integer
    Dim XZA As Integer
    Dim XZAA As Integer
    Dim XZAB As Integer
    Dim XZAHYO As Integer
    Dim XZAMAX As Integer
    Dim XZAMIN As Integer
    Dim YA As Long
    Dim YARU As Long
    Dim YDATA As Long
    Dim YDOKODA As Long
    Dim YL As Long
    Dim YLINEEND As Long
    Dim YLLMAX As Integer
    Dim YKAZU As Long
    Dim YNOKAZU As Long
    Dim YOUSHIH As Integer
    Dim YOUSHIS As String
    Dim YOUSHISB As String
    Dim YY As Long
    Dim YZA As Integer
    Dim YZAA As Integer
    Dim YZAB As Integer
    Dim YZAHYO As Integer
    Dim YZAMAX As Integer
    Dim YZAMIN As Integer
    Dim ZAHYOUX As Long
    Dim ZAHYOUY As Long
    Dim strLine As String
    ''' <summary>
    ''' The array starts as Nothing, so reading strTemp(0) or strTemp.Length before an array is
    ''' assigned raises NullReferenceException. Assigning the result of String.Split replaces the
    ''' whole array, and its length then equals the number of pieces. Splitting "a,b,c" on a comma
    ''' gives three elements, indexed 0 to 2.
    ''' </summary>
    Dim strTemp() As String
    ''' <summary>
    ''' Declared as Long, so it can count beyond the Integer range.
    ''' </summary>
    Dim intCnt As Long
    Dim strData As String
    ''' <summary>
    ''' filename and fname are two independent fields. Setting one does not update the other.
    ''' </summary>
    Dim filename As String
    Dim fname As String
    ''' <summary>
    ''' VB names are case-insensitive. Inside this class, str therefore refers to this field and
    ''' hides the Visual Basic Str conversion function. Calling that function here requires
    ''' qualifying it as Microsoft.VisualBasic.Str.
    ''' </summary>
    Dim str As String
    Dim MOJIZ As String
    ''' <summary>
    ''' A Long, while nx, which it appears alongside in name only, is an Integer.
    ''' </summary>
    Dim ENDnx As Long
    Dim KESUA As Long
    Dim KESUB As Long
    Dim SOUSA As String
    Dim RENKETU As String
    Dim KETUGOU As Integer
    Dim RETSU As String
    Dim RETSUSU As Integer
    Dim RETSUSUA As Integer
    Dim nnx As Integer
    Dim KEYKEY As String
    Dim BIGEN As String
    Dim BIGHANKEI As Integer
    Dim GOSU As Integer
    Dim mk As Integer
    Dim ITTEI As Integer
    ''' <summary>
    ''' GYOUSU and RETUSU are Longs, unlike the Integer fields RETSUSU and RETSUSUA.
    ''' </summary>
    Dim GYOUSU As Long
    Dim RETUSU As Long
    Dim nxx As Long
    Dim nyy As Long
    Dim mm As Long
    Dim KMOJI As String
    Dim KKMOJI As String
    Dim XTEXT As Long
    ''' <summary>
    ''' An Integer field. If it is ever assigned to ProgressBar1.Value, it must lie within that
    ''' bar's Minimum and Maximum.
    ''' </summary>
    Dim PRG As Integer
    ''' <summary>
    ''' The last of the per-instance fields. Like the others, it starts at 0 for each new form.
    ''' </summary>
    Dim CHENGA As Integer

End Class
