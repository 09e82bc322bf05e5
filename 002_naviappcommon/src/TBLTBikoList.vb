''' <summary>
''' Holds one entry of the remarks list as plain values, with no validation and nothing worked
''' out from other fields. Outside code copies it through CloneCopy, because Clone is Private
''' and can only be reached from outside through an ICloneable cast. The copy comes from
''' MemberwiseClone, which is shallow. Every field here is a String, Long or Integer, so a copy
''' can be changed without touching its source: strings cannot be changed in place and the
''' numbers are copied by value. A field of an array, list or other changeable type added later
''' would be shared by source and copy, and would need its own copy step. Each CloneCopy call
''' writes four Info lines, two from CloneCopy and two from Clone.
''' </summary>
Public Class TBLTBikoList
    Implements System.ICloneable

    ''' <summary>
    ''' This is an instance field, not Shared, so the logger lookup runs once for every object
    ''' built. The initializer runs inside this class's constructor, so DeclaringType names
    ''' TBLTBikoList even when the object is of a derived type. MemberwiseClone runs no
    ''' constructor, so a copy holds the same ILog reference as its source and does not fetch
    ''' its own.
    ''' </summary>
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#Region "変数定義"
    ''' <summary>
    ''' Text fields start as String.Empty, so a new object returns an empty string, not Nothing,
    ''' from every text property. The setters store whatever they are given, Nothing included,
    ''' so the empty default only holds until a caller assigns something else.
    ''' </summary>
    Private m_strJimusho_code As String = String.Empty
    ''' <summary>
    ''' Shaken_id, Tsusan_count and List_count are Long, while Parent_id, List_id and the other
    ''' counts are Integer. Moving one of these Long values into an Integer property needs a
    ''' narrowing conversion. That conversion throws OverflowException once the value passes
    ''' 2,147,483,647.
    ''' </summary>
    Private m_lngShaken_id As Long = 0
    ''' <summary>
    ''' Tsusan_count and List_count accept negative values; nothing here keeps them at zero or
    ''' above.
    ''' </summary>
    Private m_lngTsusan_count As Long = 0
    ''' <summary>
    ''' List_count is a stored number only. No collection is held here, so adding entries elsewhere
    ''' or filling slots leaves it as it was: a List_count of 10 stays 10 until a caller sets
    ''' another value.
    ''' </summary>
    Private m_lngList_count As Long = 0
    ''' <summary>
    ''' Pre_option_no, Parent_id and List_id start at 0 and have no range check. Nothing here
    ''' treats 0 as "not set", and nothing ties Parent_id to the List_id of another entry.
    ''' </summary>
    Private m_intPre_option_no As Integer = 0
    ''' <summary>
    ''' Assigning Nothing to Parent_id stores 0, because Nothing converts to the default of Integer.
    ''' An id cleared that way cannot be told apart from one that was never set.
    ''' </summary>
    Private m_intParent_id As Integer = 0
    Private m_intList_id As Integer = 0
    ''' <summary>
    ''' Under VB string comparison, Motas_code = "" is True both for String.Empty and for Nothing.
    ''' Calling .Length or .Trim() on it throws NullReferenceException once a caller has stored
    ''' Nothing, and the same holds for every text field here.
    ''' </summary>
    Private m_strMotas_code As String = String.Empty
    ''' <summary>
    ''' Hyoji_text has no length cap and is kept whole. A new object given a 12-character text still
    ''' reports Character_count 0 until that count is set.
    ''' </summary>
    Private m_strHyoji_text As String = String.Empty
    ''' <summary>
    ''' Character_count and Komoku_count are stored values, not computed ones. Setting
    ''' Hyoji_text leaves Character_count as it was, and filling or clearing slots leaves
    ''' Komoku_count as it was. The caller has to keep them in step.
    ''' </summary>
    Private m_intCharacter_count As Integer = 0
    ''' <summary>
    ''' On a new object, setting Komoku1, Komoku2 and Komoku3 leaves Komoku_count at 0, and setting
    ''' Komoku_count to 5 fills no slot. Each one reads back exactly what was stored.
    ''' </summary>
    Private m_intKomoku_count As Integer = 0
    ''' <summary>
    ''' Is_yuko and Is_koshin are Integer, not Boolean. Any Integer value is accepted and
    ''' returned unchanged, and both start at 0. The class itself never turns them into True or
    ''' False.
    ''' </summary>
    Private m_intIs_yuko As Integer = 0
    ''' <summary>
    ''' No setter here writes Is_koshin, so changing a slot or the text leaves it as it was. Values
    ''' such as 2 or -1 are stored and returned as given.
    ''' </summary>
    Private m_intIs_koshin As Integer = 0
    ''' <summary>
    ''' Slots 1 to 36 each take three fields with the same number: GroupN, KomokuN and HensyuN.
    ''' Nothing here links the number of filled slots to Komoku_count. Nothing checks that slots
    ''' are filled in order, or stops a slot from holding only some of its three parts. No
    ''' property takes an index, so code that walks the slots has to name each one. Adding a
    ''' 37th slot means adding a field and a property for each of the three parts; Clone copies
    ''' the new fields without any change.
    ''' </summary>
    Private m_strGroup1 As String = String.Empty
    Private m_strKomoku1 As String = String.Empty
    Private m_strHensyu1 As String = String.Empty
    ''' <summary>
    ''' Slot 2 starts here. All 108 slot fields begin as String.Empty, which is one shared empty
    ''' string instance, so a new object holds no separate text for unused slots.
    ''' </summary>
    Private m_strGroup2 As String = String.Empty
    Private m_strKomoku2 As String = String.Empty
    Private m_strHensyu2 As String = String.Empty
    Private m_strGroup3 As String = String.Empty
    Private m_strKomoku3 As String = String.Empty
    Private m_strHensyu3 As String = String.Empty
    Private m_strGroup4 As String = String.Empty
    Private m_strKomoku4 As String = String.Empty
    Private m_strHensyu4 As String = String.Empty
    Private m_strGroup5 As String = String.Empty
    Private m_strKomoku5 As String = String.Empty
    Private m_strHensyu5 As String = String.Empty
    Private m_strGroup6 As String = String.Empty
    Private m_strKomoku6 As String = String.Empty
    Private m_strHensyu6 As String = String.Empty
    Private m_strGroup7 As String = String.Empty
    Private m_strKomoku7 As String = String.Empty
    Private m_strHensyu7 As String = String.Empty
    Private m_strGroup8 As String = String.Empty
    Private m_strKomoku8 As String = String.Empty
    Private m_strHensyu8 As String = String.Empty
    Private m_strGroup9 As String = String.Empty
    Private m_strKomoku9 As String = String.Empty
    Private m_strHensyu9 As String = String.Empty
    Private m_strGroup10 As String = String.Empty
    Private m_strKomoku10 As String = String.Empty
    Private m_strHensyu10 As String = String.Empty
    Private m_strGroup11 As String = String.Empty
    Private m_strKomoku11 As String = String.Empty
    Private m_strHensyu11 As String = String.Empty
    Private m_strGroup12 As String = String.Empty
    Private m_strKomoku12 As String = String.Empty
    Private m_strHensyu12 As String = String.Empty
    ''' <summary>
    ''' Slot 13. Fields past Komoku_count are still stored, returned and copied in full. With
    ''' Komoku_count at 12 and text left in Komoku13, code that walks only up to Komoku_count skips
    ''' that text, yet a copy still carries it.
    ''' </summary>
    Private m_strGroup13 As String = String.Empty
    Private m_strKomoku13 As String = String.Empty
    Private m_strHensyu13 As String = String.Empty
    Private m_strGroup14 As String = String.Empty
    Private m_strKomoku14 As String = String.Empty
    Private m_strHensyu14 As String = String.Empty
    Private m_strGroup15 As String = String.Empty
    Private m_strKomoku15 As String = String.Empty
    Private m_strHensyu15 As String = String.Empty
    Private m_strGroup16 As String = String.Empty
    Private m_strKomoku16 As String = String.Empty
    Private m_strHensyu16 As String = String.Empty
    Private m_strGroup17 As String = String.Empty
    Private m_strKomoku17 As String = String.Empty
    Private m_strHensyu17 As String = String.Empty
    Private m_strGroup18 As String = String.Empty
    Private m_strKomoku18 As String = String.Empty
    Private m_strHensyu18 As String = String.Empty
    Private m_strGroup19 As String = String.Empty
    Private m_strKomoku19 As String = String.Empty
    Private m_strHensyu19 As String = String.Empty
    Private m_strGroup20 As String = String.Empty
    Private m_strKomoku20 As String = String.Empty
    Private m_strHensyu20 As String = String.Empty
    Private m_strGroup21 As String = String.Empty
    Private m_strKomoku21 As String = String.Empty
    Private m_strHensyu21 As String = String.Empty
    Private m_strGroup22 As String = String.Empty
    Private m_strKomoku22 As String = String.Empty
    Private m_strHensyu22 As String = String.Empty
    Private m_strGroup23 As String = String.Empty
    Private m_strKomoku23 As String = String.Empty
    Private m_strHensyu23 As String = String.Empty
    ''' <summary>
    ''' Slot 24. No method here resets the slots, so clearing an entry means setting each field back
    ''' one by one. A copy taken before that keeps the old values.
    ''' </summary>
    Private m_strGroup24 As String = String.Empty
    Private m_strKomoku24 As String = String.Empty
    Private m_strHensyu24 As String = String.Empty
    Private m_strGroup25 As String = String.Empty
    Private m_strKomoku25 As String = String.Empty
    Private m_strHensyu25 As String = String.Empty
    Private m_strGroup26 As String = String.Empty
    Private m_strKomoku26 As String = String.Empty
    Private m_strHensyu26 As String = String.Empty
    Private m_strGroup27 As String = String.Empty
    Private m_strKomoku27 As String = String.Empty
    Private m_strHensyu27 As String = String.Empty
    Private m_strGroup28 As String = String.Empty
    Private m_strKomoku28 As String = String.Empty
    Private m_strHensyu28 As String = String.Empty
    Private m_strGroup29 As String = String.Empty
    Private m_strKomoku29 As String = String.Empty
    Private m_strHensyu29 As String = String.Empty
    Private m_strGroup30 As String = String.Empty
    Private m_strKomoku30 As String = String.Empty
    Private m_strHensyu30 As String = String.Empty
    Private m_strGroup31 As String = String.Empty
    Private m_strKomoku31 As String = String.Empty
    Private m_strHensyu31 As String = String.Empty
    Private m_strGroup32 As String = String.Empty
    Private m_strKomoku32 As String = String.Empty
    Private m_strHensyu32 As String = String.Empty
    Private m_strGroup33 As String = String.Empty
    Private m_strKomoku33 As String = String.Empty
    Private m_strHensyu33 As String = String.Empty
    Private m_strGroup34 As String = String.Empty
    Private m_strKomoku34 As String = String.Empty
    Private m_strHensyu34 As String = String.Empty
    Private m_strGroup35 As String = String.Empty
    Private m_strKomoku35 As String = String.Empty
    Private m_strHensyu35 As String = String.Empty
    ''' <summary>
    ''' Slot 36, the last one. Each slot field has its own Public property named by part and number,
    ''' such as Group36, so code that builds those names from a number between 1 and 36 reaches
    ''' every slot.
    ''' </summary>
    Private m_strGroup36 As String = String.Empty
    Private m_strKomoku36 As String = String.Empty
    Private m_strHensyu36 As String = String.Empty
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' Every property in this region reads or writes its backing field directly. There is no
    ''' trimming, no Nothing check, no range or length check, and no notice to other code when a
    ''' value changes. A value set here comes back from the getter unchanged.
    ''' </summary>
    Public Property Jimusho_code() As String
        Get
            ' The getter returns the stored String reference itself. A .NET String cannot be
            ' changed in place, so a caller can change Jimusho_code only through the setter.
            Return Me.m_strJimusho_code
        End Get
        Set(ByVal Value As String)
            ' With Option Strict Off, an Integer passed here becomes its decimal text, so 123 is
            ' stored as "123". With Option Strict On such an assignment does not compile.
            Me.m_strJimusho_code = Value
        End Set
    End Property
    ''' <summary>
    ''' Shaken_id takes a Long, so an Integer passed in widens with no loss. The value
    ''' 2,147,483,648, one past the Integer maximum, is stored as it is.
    ''' </summary>
    Public Property Shaken_id() As Long
        Get
            ' The getter returns the Long by value, so changing the number a caller received
            ' leaves the stored id alone.
            Return Me.m_lngShaken_id
        End Get
        Set(ByVal Value As Long)
            Me.m_lngShaken_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Tsusan_count and List_count are set separately. A Tsusan_count of 4 next to a List_count of
    ''' 10, or the reverse, is stored exactly as given.
    ''' </summary>
    Public Property Tsusan_count() As Long
        Get
            Return Me.m_lngTsusan_count
        End Get
        Set(ByVal Value As Long)
            ' With Option Strict Off, a Double passed here is rounded to the nearest Long, with
            ' halves going to the even number: 2.5 stores 2 and 3.5 stores 4.
            Me.m_lngTsusan_count = Value
        End Set
    End Property
    ''' <summary>
    ''' List_count is not checked against Komoku_count or against the number of filled slots. A
    ''' List_count of 3 with all 36 slots filled is accepted.
    ''' </summary>
    Public Property List_count() As Long
        Get
            Return Me.m_lngList_count
        End Get
        Set(ByVal Value As Long)
            Me.m_lngList_count = Value
        End Set
    End Property
    ''' <summary>
    ''' Pre_option_no accepts any Integer from -2,147,483,648 to 2,147,483,647. Zero and negative
    ''' values are stored like any other.
    ''' </summary>
    Public Property Pre_option_no() As Integer
        Get
            Return Me.m_intPre_option_no
        End Get
        Set(ByVal Value As Integer)
            Me.m_intPre_option_no = Value
        End Set
    End Property
    ''' <summary>
    ''' Parent_id may equal this same object's List_id, for example both 7, and the setter accepts
    ''' it with no check.
    ''' </summary>
    Public Property Parent_id() As Integer
        Get
            Return Me.m_intParent_id
        End Get
        Set(ByVal Value As Integer)
            Me.m_intParent_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Two objects may carry the same List_id. Nothing here looks at other objects, so keeping ids
    ''' distinct is left to the code that fills them.
    ''' </summary>
    Public Property List_id() As Integer
        Get
            Return Me.m_intList_id
        End Get
        Set(ByVal Value As Integer)
            Me.m_intList_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Motas_code and Jimusho_code are separate strings with no link between them; setting one
    ''' leaves the other as it was.
    ''' </summary>
    Public Property Motas_code() As String
        Get
            Return Me.m_strMotas_code
        End Get
        Set(ByVal Value As String)
            Me.m_strMotas_code = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning Hyoji_text never recounts anything. To keep the count true, a caller sets both,
    ''' for example a 10-character text together with Character_count 10.
    ''' </summary>
    Public Property Hyoji_text() As String
        Get
            Return Me.m_strHyoji_text
        End Get
        Set(ByVal Value As String)
            Me.m_strHyoji_text = Value
        End Set
    End Property
    ''' <summary>
    ''' A Character_count of 10 is accepted while Hyoji_text holds 4 characters. The getter then
    ''' returns 10, and the text stays as stored.
    ''' </summary>
    Public Property Character_count() As Integer
        Get
            Return Me.m_intCharacter_count
        End Get
        Set(ByVal Value As Integer)
            Me.m_intCharacter_count = Value
        End Set
    End Property
    ''' <summary>
    ''' A Komoku_count of 40 is accepted although only 36 slots exist, and -1 is accepted too. The
    ''' getter returns the value unchanged.
    ''' </summary>
    Public Property Komoku_count() As Integer
        Get
            Return Me.m_intKomoku_count
        End Get
        Set(ByVal Value As Integer)
            Me.m_intKomoku_count = Value
        End Set
    End Property
    ''' <summary>
    ''' Read through CBool, Is_yuko gives False only for 0 and True for any other value, so 1, 2 and
    ''' -1 all count as True that way.
    ''' </summary>
    Public Property Is_yuko() As Integer
        Get
            Return Me.m_intIs_yuko
        End Get
        Set(ByVal Value As Integer)
            Me.m_intIs_yuko = Value
        End Set
    End Property
    ''' <summary>
    ''' With Option Strict Off, assigning True here stores -1 and False stores 0, because VB
    ''' converts True to -1.
    ''' </summary>
    Public Property Is_koshin() As Integer
        Get
            Return Me.m_intIs_koshin
        End Get
        Set(ByVal Value As Integer)
            Me.m_intIs_koshin = Value
        End Set
    End Property
    ''' <summary>
    ''' First of the 36 slot property groups; each number repeats in the same order: Group,
    ''' Komoku, Hensyu.
    ''' </summary>
    Public Property Group1() As String
        Get
            ' Group1 reads the same whether or not Komoku1 or Hensyu1 hold text. No getter in a
            ' slot looks at the slot's other two parts.
            Return Me.m_strGroup1
        End Get
        Set(ByVal Value As String)
            ' On a copy made by CloneCopy, this setter replaces only the copy's reference. With
            ' the source's Group1 at "A" and the copy's set to "B", the source still returns "A".
            Me.m_strGroup1 = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting Komoku1 leaves Group1, Hensyu1 and Komoku_count as they were.
    ''' </summary>
    Public Property Komoku1() As String
        Get
            Return Me.m_strKomoku1
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku1 = Value
        End Set
    End Property
    ''' <summary>
    ''' Hensyu1 has no length or format check. Text of any length, or Nothing, is stored as given.
    ''' </summary>
    Public Property Hensyu1() As String
        Get
            Return Me.m_strHensyu1
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu1 = Value
        End Set
    End Property
    ''' <summary>
    ''' Group2 may be filled while slot 1 stays empty. Gaps between slots are kept as set and copied
    ''' as set.
    ''' </summary>
    Public Property Group2() As String
        Get
            Return Me.m_strGroup2
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup2 = Value
        End Set
    End Property
    Public Property Komoku2() As String
        Get
            Return Me.m_strKomoku2
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku2 = Value
        End Set
    End Property
    Public Property Hensyu2() As String
        Get
            Return Me.m_strHensyu2
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu2 = Value
        End Set
    End Property
    Public Property Group3() As String
        Get
            Return Me.m_strGroup3
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup3 = Value
        End Set
    End Property
    Public Property Komoku3() As String
        Get
            Return Me.m_strKomoku3
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku3 = Value
        End Set
    End Property
    Public Property Hensyu3() As String
        Get
            Return Me.m_strHensyu3
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu3 = Value
        End Set
    End Property
    Public Property Group4() As String
        Get
            Return Me.m_strGroup4
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup4 = Value
        End Set
    End Property
    Public Property Komoku4() As String
        Get
            Return Me.m_strKomoku4
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku4 = Value
        End Set
    End Property
    Public Property Hensyu4() As String
        Get
            Return Me.m_strHensyu4
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu4 = Value
        End Set
    End Property
    ''' <summary>
    ''' Two slots may hold the same Group text, for example Group5 and Group6 both set to one value;
    ''' nothing here checks for duplicates.
    ''' </summary>
    Public Property Group5() As String
        Get
            Return Me.m_strGroup5
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup5 = Value
        End Set
    End Property
    Public Property Komoku5() As String
        Get
            Return Me.m_strKomoku5
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku5 = Value
        End Set
    End Property
    Public Property Hensyu5() As String
        Get
            Return Me.m_strHensyu5
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu5 = Value
        End Set
    End Property
    Public Property Group6() As String
        Get
            Return Me.m_strGroup6
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup6 = Value
        End Set
    End Property
    Public Property Komoku6() As String
        Get
            Return Me.m_strKomoku6
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku6 = Value
        End Set
    End Property
    Public Property Hensyu6() As String
        Get
            Return Me.m_strHensyu6
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu6 = Value
        End Set
    End Property
    Public Property Group7() As String
        Get
            Return Me.m_strGroup7
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup7 = Value
        End Set
    End Property
    Public Property Komoku7() As String
        Get
            Return Me.m_strKomoku7
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku7 = Value
        End Set
    End Property
    Public Property Hensyu7() As String
        Get
            Return Me.m_strHensyu7
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu7 = Value
        End Set
    End Property
    Public Property Group8() As String
        Get
            Return Me.m_strGroup8
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup8 = Value
        End Set
    End Property
    Public Property Komoku8() As String
        Get
            Return Me.m_strKomoku8
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku8 = Value
        End Set
    End Property
    Public Property Hensyu8() As String
        Get
            Return Me.m_strHensyu8
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu8 = Value
        End Set
    End Property
    Public Property Group9() As String
        Get
            Return Me.m_strGroup9
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup9 = Value
        End Set
    End Property
    Public Property Komoku9() As String
        Get
            Return Me.m_strKomoku9
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku9 = Value
        End Set
    End Property
    Public Property Hensyu9() As String
        Get
            Return Me.m_strHensyu9
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu9 = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot text is not joined into Hyoji_text. Setting Group10, Komoku10 or Hensyu10 leaves
    ''' Hyoji_text and Character_count as they were.
    ''' </summary>
    Public Property Group10() As String
        Get
            Return Me.m_strGroup10
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup10 = Value
        End Set
    End Property
    Public Property Komoku10() As String
        Get
            Return Me.m_strKomoku10
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku10 = Value
        End Set
    End Property
    Public Property Hensyu10() As String
        Get
            Return Me.m_strHensyu10
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu10 = Value
        End Set
    End Property
    Public Property Group11() As String
        Get
            Return Me.m_strGroup11
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup11 = Value
        End Set
    End Property
    Public Property Komoku11() As String
        Get
            Return Me.m_strKomoku11
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku11 = Value
        End Set
    End Property
    Public Property Hensyu11() As String
        Get
            Return Me.m_strHensyu11
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu11 = Value
        End Set
    End Property
    Public Property Group12() As String
        Get
            Return Me.m_strGroup12
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup12 = Value
        End Set
    End Property
    Public Property Komoku12() As String
        Get
            Return Me.m_strKomoku12
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku12 = Value
        End Set
    End Property
    Public Property Hensyu12() As String
        Get
            Return Me.m_strHensyu12
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu12 = Value
        End Set
    End Property
    Public Property Group13() As String
        Get
            Return Me.m_strGroup13
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup13 = Value
        End Set
    End Property
    Public Property Komoku13() As String
        Get
            Return Me.m_strKomoku13
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku13 = Value
        End Set
    End Property
    Public Property Hensyu13() As String
        Get
            Return Me.m_strHensyu13
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu13 = Value
        End Set
    End Property
    Public Property Group14() As String
        Get
            Return Me.m_strGroup14
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup14 = Value
        End Set
    End Property
    Public Property Komoku14() As String
        Get
            Return Me.m_strKomoku14
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku14 = Value
        End Set
    End Property
    Public Property Hensyu14() As String
        Get
            Return Me.m_strHensyu14
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu14 = Value
        End Set
    End Property
    Public Property Group15() As String
        Get
            Return Me.m_strGroup15
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup15 = Value
        End Set
    End Property
    Public Property Komoku15() As String
        Get
            Return Me.m_strKomoku15
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku15 = Value
        End Set
    End Property
    Public Property Hensyu15() As String
        Get
            Return Me.m_strHensyu15
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu15 = Value
        End Set
    End Property
    ''' <summary>
    ''' Reading a slot is a plain field read with no side effect, so slots may be read in any order
    ''' and any number of times without changing the entry.
    ''' </summary>
    Public Property Group16() As String
        Get
            Return Me.m_strGroup16
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup16 = Value
        End Set
    End Property
    Public Property Komoku16() As String
        Get
            Return Me.m_strKomoku16
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku16 = Value
        End Set
    End Property
    Public Property Hensyu16() As String
        Get
            Return Me.m_strHensyu16
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu16 = Value
        End Set
    End Property
    Public Property Group17() As String
        Get
            Return Me.m_strGroup17
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup17 = Value
        End Set
    End Property
    Public Property Komoku17() As String
        Get
            Return Me.m_strKomoku17
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku17 = Value
        End Set
    End Property
    Public Property Hensyu17() As String
        Get
            Return Me.m_strHensyu17
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu17 = Value
        End Set
    End Property
    Public Property Group18() As String
        Get
            Return Me.m_strGroup18
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup18 = Value
        End Set
    End Property
    Public Property Komoku18() As String
        Get
            Return Me.m_strKomoku18
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku18 = Value
        End Set
    End Property
    Public Property Hensyu18() As String
        Get
            Return Me.m_strHensyu18
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu18 = Value
        End Set
    End Property
    Public Property Group19() As String
        Get
            Return Me.m_strGroup19
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup19 = Value
        End Set
    End Property
    Public Property Komoku19() As String
        Get
            Return Me.m_strKomoku19
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku19 = Value
        End Set
    End Property
    Public Property Hensyu19() As String
        Get
            Return Me.m_strHensyu19
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu19 = Value
        End Set
    End Property
    ''' <summary>
    ''' A caller that fills slots from a source with fewer than 36 items leaves the remaining slots
    ''' at their prior values. On a reused object, those may still hold text from an earlier fill.
    ''' </summary>
    Public Property Group20() As String
        Get
            Return Me.m_strGroup20
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup20 = Value
        End Set
    End Property
    Public Property Komoku20() As String
        Get
            Return Me.m_strKomoku20
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku20 = Value
        End Set
    End Property
    Public Property Hensyu20() As String
        Get
            Return Me.m_strHensyu20
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu20 = Value
        End Set
    End Property
    Public Property Group21() As String
        Get
            Return Me.m_strGroup21
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup21 = Value
        End Set
    End Property
    Public Property Komoku21() As String
        Get
            Return Me.m_strKomoku21
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku21 = Value
        End Set
    End Property
    Public Property Hensyu21() As String
        Get
            Return Me.m_strHensyu21
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu21 = Value
        End Set
    End Property
    Public Property Group22() As String
        Get
            Return Me.m_strGroup22
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup22 = Value
        End Set
    End Property
    Public Property Komoku22() As String
        Get
            Return Me.m_strKomoku22
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku22 = Value
        End Set
    End Property
    Public Property Hensyu22() As String
        Get
            Return Me.m_strHensyu22
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu22 = Value
        End Set
    End Property
    Public Property Group23() As String
        Get
            Return Me.m_strGroup23
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup23 = Value
        End Set
    End Property
    Public Property Komoku23() As String
        Get
            Return Me.m_strKomoku23
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku23 = Value
        End Set
    End Property
    Public Property Hensyu23() As String
        Get
            Return Me.m_strHensyu23
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu23 = Value
        End Set
    End Property
    Public Property Group24() As String
        Get
            Return Me.m_strGroup24
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup24 = Value
        End Set
    End Property
    Public Property Komoku24() As String
        Get
            Return Me.m_strKomoku24
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku24 = Value
        End Set
    End Property
    Public Property Hensyu24() As String
        Get
            Return Me.m_strHensyu24
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu24 = Value
        End Set
    End Property
    Public Property Group25() As String
        Get
            Return Me.m_strGroup25
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup25 = Value
        End Set
    End Property
    Public Property Komoku25() As String
        Get
            Return Me.m_strKomoku25
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku25 = Value
        End Set
    End Property
    Public Property Hensyu25() As String
        Get
            Return Me.m_strHensyu25
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu25 = Value
        End Set
    End Property
    Public Property Group26() As String
        Get
            Return Me.m_strGroup26
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup26 = Value
        End Set
    End Property
    Public Property Komoku26() As String
        Get
            Return Me.m_strKomoku26
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku26 = Value
        End Set
    End Property
    Public Property Hensyu26() As String
        Get
            Return Me.m_strHensyu26
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu26 = Value
        End Set
    End Property
    Public Property Group27() As String
        Get
            Return Me.m_strGroup27
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup27 = Value
        End Set
    End Property
    Public Property Komoku27() As String
        Get
            Return Me.m_strKomoku27
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku27 = Value
        End Set
    End Property
    Public Property Hensyu27() As String
        Get
            Return Me.m_strHensyu27
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu27 = Value
        End Set
    End Property
    Public Property Group28() As String
        Get
            Return Me.m_strGroup28
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup28 = Value
        End Set
    End Property
    Public Property Komoku28() As String
        Get
            Return Me.m_strKomoku28
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku28 = Value
        End Set
    End Property
    Public Property Hensyu28() As String
        Get
            Return Me.m_strHensyu28
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu28 = Value
        End Set
    End Property
    Public Property Group29() As String
        Get
            Return Me.m_strGroup29
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup29 = Value
        End Set
    End Property
    Public Property Komoku29() As String
        Get
            Return Me.m_strKomoku29
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku29 = Value
        End Set
    End Property
    Public Property Hensyu29() As String
        Get
            Return Me.m_strHensyu29
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu29 = Value
        End Set
    End Property
    ''' <summary>
    ''' The Group, Komoku and Hensyu order inside a slot exists only in the names. Putting the
    ''' Komoku30 text into Hensyu30 is accepted and stored as given.
    ''' </summary>
    Public Property Group30() As String
        Get
            Return Me.m_strGroup30
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup30 = Value
        End Set
    End Property
    Public Property Komoku30() As String
        Get
            Return Me.m_strKomoku30
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku30 = Value
        End Set
    End Property
    Public Property Hensyu30() As String
        Get
            Return Me.m_strHensyu30
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu30 = Value
        End Set
    End Property
    Public Property Group31() As String
        Get
            Return Me.m_strGroup31
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup31 = Value
        End Set
    End Property
    Public Property Komoku31() As String
        Get
            Return Me.m_strKomoku31
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku31 = Value
        End Set
    End Property
    Public Property Hensyu31() As String
        Get
            Return Me.m_strHensyu31
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu31 = Value
        End Set
    End Property
    Public Property Group32() As String
        Get
            Return Me.m_strGroup32
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup32 = Value
        End Set
    End Property
    Public Property Komoku32() As String
        Get
            Return Me.m_strKomoku32
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku32 = Value
        End Set
    End Property
    Public Property Hensyu32() As String
        Get
            Return Me.m_strHensyu32
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu32 = Value
        End Set
    End Property
    Public Property Group33() As String
        Get
            Return Me.m_strGroup33
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup33 = Value
        End Set
    End Property
    Public Property Komoku33() As String
        Get
            Return Me.m_strKomoku33
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku33 = Value
        End Set
    End Property
    Public Property Hensyu33() As String
        Get
            Return Me.m_strHensyu33
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu33 = Value
        End Set
    End Property
    Public Property Group34() As String
        Get
            Return Me.m_strGroup34
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup34 = Value
        End Set
    End Property
    Public Property Komoku34() As String
        Get
            Return Me.m_strKomoku34
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku34 = Value
        End Set
    End Property
    Public Property Hensyu34() As String
        Get
            Return Me.m_strHensyu34
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu34 = Value
        End Set
    End Property
    Public Property Group35() As String
        Get
            Return Me.m_strGroup35
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup35 = Value
        End Set
    End Property
    Public Property Komoku35() As String
        Get
            Return Me.m_strKomoku35
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku35 = Value
        End Set
    End Property
    Public Property Hensyu35() As String
        Get
            Return Me.m_strHensyu35
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu35 = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 36 is the last one. A loop over the slots that goes past 36 has no property to
    ''' reach.
    ''' </summary>
    Public Property Group36() As String
        Get
            Return Me.m_strGroup36
        End Get
        Set(ByVal Value As String)
            Me.m_strGroup36 = Value
        End Set
    End Property
    Public Property Komoku36() As String
        Get
            Return Me.m_strKomoku36
        End Get
        Set(ByVal Value As String)
            Me.m_strKomoku36 = Value
        End Set
    End Property
    Public Property Hensyu36() As String
        Get
            ' Hensyu36 is the last property before Clone and CloneCopy, which copy this field
            ' together with all the others in one MemberwiseClone step. A copy reads back the same
            ' Hensyu36 text until either object is set again.
            Return Me.m_strHensyu36
        End Get
        Set(ByVal Value As String)
            Me.m_strHensyu36 = Value
        End Set
    End Property
#End Region

#Region "Interface変数の実装。↓For PP1002-Minor Def No.29"
    '**************************************************************************************************
    ' Function Name		:IClone.Clone
    ' Content 		    :複製
    ' Argument 		    :
    ' Return			:object 複製されたオブジェクト
    ' Note				:
    '**************************************************************************************************
    Private Function Clone() As Object Implements System.ICloneable.Clone

        '-----<Log of Start>-----
        log4.Info("開始")

        '-----<Log of End>------
        log4.Info("終了")

        '複製する
        Clone = MemberwiseClone()

    End Function
#End Region


    '**************************************************************************************************
    ' Function Name		:CloneCopy
    ' Content 		    :複製
    ' Argument 		    :
    ' Return			:object 複製されたオブジェクト
    ' Note				:
    '**************************************************************************************************
    Public Function CloneCopy() As TBLTBikoList

        '-----<Log of Start>-----
        log4.Info("開始")

        '複製する
        CloneCopy = DirectCast(Me.Clone(), TBLTBikoList)

        '-----<Log of End>------
        log4.Info("終了")

    End Function

End Class
