Option Compare Text

Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Resource33039 is Shared and ReadOnly, so callers read it as ResourceStrings.Resource33039
    ''' without an instance and can never assign it. The text it yields comes only from the key
    ''' literal passed to Resources.GetString. Renaming the property leaves the looked-up entry
    ''' unchanged, while editing the literal silently points it at another entry.
    ''' </summary>
    Friend Shared ReadOnly Property Resource33039() As String
        Get
            ' The lookup runs again on every read; nothing is stored in this class between calls.
            ' Because _resourceCulture is read at call time, changing that shared field affects
            ' every later read of this and every other property here.
            Return Resources.GetString("R33039", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Members are ordered by comparing their names as text, not as numbers. "3304" is a prefix of
    ''' "33040", so it sorts before it and after "33039". A new property such as Resource3307 would
    ''' go after Resource33069 and before Resource33070 to keep this order.
    ''' </summary>
    Friend Shared ReadOnly Property Resource3304() As String
        Get
            ' The key is "R" followed by the same digits as the property suffix, e.g. Resource3304
            ' reads "R3304". Keeping this pairing exact lets a maintainer find a property's entry
            ' from its name alone.
            Return Resources.GetString("R3304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33040() As String
        Get
            Return Resources.GetString("R33040", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33041() As String
        Get
            Return Resources.GetString("R33041", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33042() As String
        Get
            Return Resources.GetString("R33042", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33043() As String
        Get
            Return Resources.GetString("R33043", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33044() As String
        Get
            Return Resources.GetString("R33044", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33045() As String
        Get
            Return Resources.GetString("R33045", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33046() As String
        Get
            Return Resources.GetString("R33046", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33047() As String
        Get
            Return Resources.GetString("R33047", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33048() As String
        Get
            Return Resources.GetString("R33048", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33049() As String
        Get
            Return Resources.GetString("R33049", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource3305 follows Resource33049 for the same text-ordering reason. The fourth characters
    ''' compare '5' against '4' after the shared "330", so "3305" ranks above every "3304x" name and
    ''' below "33050", of which it is a prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Resource3305() As String
        Get
            Return Resources.GetString("R3305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33050() As String
        Get
            Return Resources.GetString("R33050", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33051() As String
        Get
            Return Resources.GetString("R33051", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33052() As String
        Get
            Return Resources.GetString("R33052", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33053() As String
        Get
            Return Resources.GetString("R33053", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33054() As String
        Get
            Return Resources.GetString("R33054", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33055() As String
        Get
            Return Resources.GetString("R33055", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33056() As String
        Get
            Return Resources.GetString("R33056", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33057() As String
        Get
            Return Resources.GetString("R33057", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33058() As String
        Get
            Return Resources.GetString("R33058", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33059() As String
        Get
            Return Resources.GetString("R33059", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource3306 sits after Resource33059 and before Resource33060, again because "3306" is a
    ''' prefix of "33060". Sorting these members numerically would move it far from its neighbours
    ''' and break this layout.
    ''' </summary>
    Friend Shared ReadOnly Property Resource3306() As String
        Get
            Return Resources.GetString("R3306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33060() As String
        Get
            Return Resources.GetString("R33060", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33061() As String
        Get
            Return Resources.GetString("R33061", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33062() As String
        Get
            Return Resources.GetString("R33062", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33063() As String
        Get
            Return Resources.GetString("R33063", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33064() As String
        Get
            Return Resources.GetString("R33064", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33065() As String
        Get
            Return Resources.GetString("R33065", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33066() As String
        Get
            Return Resources.GetString("R33066", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33067() As String
        Get
            Return Resources.GetString("R33067", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33068() As String
        Get
            Return Resources.GetString("R33068", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33069() As String
        Get
            Return Resources.GetString("R33069", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33070() As String
        Get
            Return Resources.GetString("R33070", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33071() As String
        Get
            Return Resources.GetString("R33071", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33072() As String
        Get
            Return Resources.GetString("R33072", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33073() As String
        Get
            Return Resources.GetString("R33073", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33074() As String
        Get
            Return Resources.GetString("R33074", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33075() As String
        Get
            Return Resources.GetString("R33075", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33076() As String
        Get
            Return Resources.GetString("R33076", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33077() As String
        Get
            Return Resources.GetString("R33077", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33078() As String
        Get
            Return Resources.GetString("R33078", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33079() As String
        Get
            Return Resources.GetString("R33079", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource3308 is placed after Resource33079 and ahead of Resource33080, following the same
    ''' prefix rule used for Resource3304, Resource3305 and Resource3306.
    ''' </summary>
    Friend Shared ReadOnly Property Resource3308() As String
        Get
            ' Like every getter here, this returns the lookup result directly. There is no
            ' fallback text, caching or reformatting in between, so whatever Resources.GetString
            ' yields for "R3308" under _resourceCulture is what the caller receives.
            Return Resources.GetString("R3308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33080() As String
        Get
            Return Resources.GetString("R33080", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33081() As String
        Get
            Return Resources.GetString("R33081", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33082() As String
        Get
            Return Resources.GetString("R33082", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33083() As String
        Get
            Return Resources.GetString("R33083", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33084() As String
        Get
            Return Resources.GetString("R33084", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33085() As String
        Get
            Return Resources.GetString("R33085", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33086() As String
        Get
            Return Resources.GetString("R33086", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33087() As String
        Get
            Return Resources.GetString("R33087", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33088() As String
        Get
            Return Resources.GetString("R33088", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33089() As String
        Get
            Return Resources.GetString("R33089", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33090() As String
        Get
            Return Resources.GetString("R33090", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33091() As String
        Get
            Return Resources.GetString("R33091", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33092() As String
        Get
            Return Resources.GetString("R33092", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33093() As String
        Get
            Return Resources.GetString("R33093", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33094() As String
        Get
            Return Resources.GetString("R33094", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33095() As String
        Get
            Return Resources.GetString("R33095", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33096() As String
        Get
            Return Resources.GetString("R33096", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33097() As String
        Get
            Return Resources.GetString("R33097", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33098() As String
        Get
            Return Resources.GetString("R33098", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33099() As String
        Get
            Return Resources.GetString("R33099", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' After Resource33099 the next name in text order is Resource33127. The comparison "33099"
    ''' versus "33127" is decided at the third digit, where '0' is less than '1'.
    ''' </summary>
    Friend Shared ReadOnly Property Resource33127() As String
        Get
            Return Resources.GetString("R33127", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33128() As String
        Get
            Return Resources.GetString("R33128", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33129() As String
        Get
            Return Resources.GetString("R33129", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33130() As String
        Get
            Return Resources.GetString("R33130", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33131() As String
        Get
            Return Resources.GetString("R33131", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The Resource332xx group starts here and runs in plain text order up to Resource33213, the
    ''' last name before the short Resource34.
    ''' </summary>
    Friend Shared ReadOnly Property Resource33200() As String
        Get
            Return Resources.GetString("R33200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33201() As String
        Get
            Return Resources.GetString("R33201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33202() As String
        Get
            Return Resources.GetString("R33202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33203() As String
        Get
            Return Resources.GetString("R33203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33204() As String
        Get
            Return Resources.GetString("R33204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33205() As String
        Get
            Return Resources.GetString("R33205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33206() As String
        Get
            Return Resources.GetString("R33206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33207() As String
        Get
            Return Resources.GetString("R33207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33208() As String
        Get
            Return Resources.GetString("R33208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33209() As String
        Get
            Return Resources.GetString("R33209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33210() As String
        Get
            Return Resources.GetString("R33210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33211() As String
        Get
            Return Resources.GetString("R33211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33212() As String
        Get
            Return Resources.GetString("R33212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource33213() As String
        Get
            Return Resources.GetString("R33213", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource34 reads the two-digit key "R34". It follows Resource33213 because '4' beats '3' at
    ''' the second digit. It precedes Resource34600 because "34" is a prefix of "34600". Its
    ''' position depends only on this comparison, not on the length of its digits.
    ''' </summary>
    Friend Shared ReadOnly Property Resource34() As String
        Get
            ' A key that differs from its neighbours only in length, such as "R34" against
            ' "R34600", is still a separate entry. The literal must be copied exactly, or the
            ' property reads a different string.
            Return Resources.GetString("R34", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34600() As String
        Get
            Return Resources.GetString("R34600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34601() As String
        Get
            Return Resources.GetString("R34601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34602() As String
        Get
            Return Resources.GetString("R34602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34603() As String
        Get
            Return Resources.GetString("R34603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34604() As String
        Get
            Return Resources.GetString("R34604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34605() As String
        Get
            Return Resources.GetString("R34605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34606() As String
        Get
            Return Resources.GetString("R34606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34607() As String
        Get
            Return Resources.GetString("R34607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34608() As String
        Get
            Return Resources.GetString("R34608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34609() As String
        Get
            Return Resources.GetString("R34609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34610() As String
        Get
            Return Resources.GetString("R34610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34611() As String
        Get
            Return Resources.GetString("R34611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34612() As String
        Get
            Return Resources.GetString("R34612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34613() As String
        Get
            Return Resources.GetString("R34613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34614() As String
        Get
            Return Resources.GetString("R34614", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34615() As String
        Get
            Return Resources.GetString("R34615", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34616() As String
        Get
            Return Resources.GetString("R34616", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34617() As String
        Get
            Return Resources.GetString("R34617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34618() As String
        Get
            Return Resources.GetString("R34618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34619() As String
        Get
            Return Resources.GetString("R34619", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34620() As String
        Get
            Return Resources.GetString("R34620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34621() As String
        Get
            Return Resources.GetString("R34621", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34622() As String
        Get
            Return Resources.GetString("R34622", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34623() As String
        Get
            Return Resources.GetString("R34623", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34624() As String
        Get
            Return Resources.GetString("R34624", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34625() As String
        Get
            Return Resources.GetString("R34625", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34626() As String
        Get
            Return Resources.GetString("R34626", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34627() As String
        Get
            Return Resources.GetString("R34627", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34628() As String
        Get
            Return Resources.GetString("R34628", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34629() As String
        Get
            Return Resources.GetString("R34629", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34630() As String
        Get
            Return Resources.GetString("R34630", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34631() As String
        Get
            Return Resources.GetString("R34631", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34632() As String
        Get
            Return Resources.GetString("R34632", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34633() As String
        Get
            Return Resources.GetString("R34633", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34634() As String
        Get
            Return Resources.GetString("R34634", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34635() As String
        Get
            Return Resources.GetString("R34635", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34636() As String
        Get
            Return Resources.GetString("R34636", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34637() As String
        Get
            Return Resources.GetString("R34637", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34638() As String
        Get
            Return Resources.GetString("R34638", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34639() As String
        Get
            Return Resources.GetString("R34639", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34640() As String
        Get
            Return Resources.GetString("R34640", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34641() As String
        Get
            Return Resources.GetString("R34641", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34642() As String
        Get
            Return Resources.GetString("R34642", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34643() As String
        Get
            Return Resources.GetString("R34643", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34644() As String
        Get
            Return Resources.GetString("R34644", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34645() As String
        Get
            Return Resources.GetString("R34645", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34646() As String
        Get
            Return Resources.GetString("R34646", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34647() As String
        Get
            Return Resources.GetString("R34647", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34648() As String
        Get
            Return Resources.GetString("R34648", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34649() As String
        Get
            Return Resources.GetString("R34649", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34650() As String
        Get
            Return Resources.GetString("R34650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34651() As String
        Get
            Return Resources.GetString("R34651", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34652() As String
        Get
            Return Resources.GetString("R34652", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34653() As String
        Get
            Return Resources.GetString("R34653", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34654() As String
        Get
            Return Resources.GetString("R34654", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The Resource347xx properties follow Resource34654 because "347" compares greater than "346"
    ''' at the third digit. Each group runs through consecutive suffixes and then moves on to the
    ''' next higher text value.
    ''' </summary>
    Friend Shared ReadOnly Property Resource34700() As String
        Get
            Return Resources.GetString("R34700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34701() As String
        Get
            Return Resources.GetString("R34701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34702() As String
        Get
            Return Resources.GetString("R34702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34703() As String
        Get
            Return Resources.GetString("R34703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34704() As String
        Get
            Return Resources.GetString("R34704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34705() As String
        Get
            Return Resources.GetString("R34705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34706() As String
        Get
            Return Resources.GetString("R34706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34707() As String
        Get
            Return Resources.GetString("R34707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34708() As String
        Get
            Return Resources.GetString("R34708", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The Resource348xx group begins here and ends at Resource34812. The following Resource34900
    ''' ranks after it because '9' is greater than '8' at the third digit.
    ''' </summary>
    Friend Shared ReadOnly Property Resource34800() As String
        Get
            Return Resources.GetString("R34800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34801() As String
        Get
            Return Resources.GetString("R34801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34802() As String
        Get
            Return Resources.GetString("R34802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34803() As String
        Get
            Return Resources.GetString("R34803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34804() As String
        Get
            Return Resources.GetString("R34804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34805() As String
        Get
            Return Resources.GetString("R34805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34806() As String
        Get
            Return Resources.GetString("R34806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34807() As String
        Get
            Return Resources.GetString("R34807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34808() As String
        Get
            Return Resources.GetString("R34808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34809() As String
        Get
            Return Resources.GetString("R34809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34810() As String
        Get
            Return Resources.GetString("R34810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34811() As String
        Get
            Return Resources.GetString("R34811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34812() As String
        Get
            Return Resources.GetString("R34812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34900() As String
        Get
            Return Resources.GetString("R34900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34901() As String
        Get
            Return Resources.GetString("R34901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34902() As String
        Get
            Return Resources.GetString("R34902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34903() As String
        Get
            Return Resources.GetString("R34903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34904() As String
        Get
            Return Resources.GetString("R34904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34905() As String
        Get
            Return Resources.GetString("R34905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34906() As String
        Get
            Return Resources.GetString("R34906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34907() As String
        Get
            Return Resources.GetString("R34907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34908() As String
        Get
            Return Resources.GetString("R34908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34909() As String
        Get
            Return Resources.GetString("R34909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34910() As String
        Get
            Return Resources.GetString("R34910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34911() As String
        Get
            Return Resources.GetString("R34911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34912() As String
        Get
            Return Resources.GetString("R34912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34913() As String
        Get
            Return Resources.GetString("R34913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34914() As String
        Get
            Return Resources.GetString("R34914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34915() As String
        Get
            Return Resources.GetString("R34915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34916() As String
        Get
            Return Resources.GetString("R34916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34917() As String
        Get
            Return Resources.GetString("R34917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34918() As String
        Get
            Return Resources.GetString("R34918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34919() As String
        Get
            Return Resources.GetString("R34919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34920() As String
        Get
            Return Resources.GetString("R34920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34921() As String
        Get
            Return Resources.GetString("R34921", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource34930 comes directly after Resource34921. "3493" is greater than "3492" at the
    ''' fourth digit, so no other name from this class lies between them in text order.
    ''' </summary>
    Friend Shared ReadOnly Property Resource34930() As String
        Get
            Return Resources.GetString("R34930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34931() As String
        Get
            Return Resources.GetString("R34931", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource34940 opens the run that continues through Resource34999, the largest five-digit
    ''' name starting with "349" in this class.
    ''' </summary>
    Friend Shared ReadOnly Property Resource34940() As String
        Get
            Return Resources.GetString("R34940", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34941() As String
        Get
            Return Resources.GetString("R34941", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34942() As String
        Get
            Return Resources.GetString("R34942", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34943() As String
        Get
            Return Resources.GetString("R34943", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34944() As String
        Get
            Return Resources.GetString("R34944", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34945() As String
        Get
            Return Resources.GetString("R34945", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34946() As String
        Get
            Return Resources.GetString("R34946", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34947() As String
        Get
            Return Resources.GetString("R34947", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34948() As String
        Get
            Return Resources.GetString("R34948", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34949() As String
        Get
            Return Resources.GetString("R34949", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34950() As String
        Get
            Return Resources.GetString("R34950", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34951() As String
        Get
            Return Resources.GetString("R34951", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34952() As String
        Get
            Return Resources.GetString("R34952", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34953() As String
        Get
            Return Resources.GetString("R34953", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34954() As String
        Get
            Return Resources.GetString("R34954", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34955() As String
        Get
            Return Resources.GetString("R34955", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34956() As String
        Get
            Return Resources.GetString("R34956", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34957() As String
        Get
            Return Resources.GetString("R34957", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34958() As String
        Get
            Return Resources.GetString("R34958", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34959() As String
        Get
            Return Resources.GetString("R34959", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34960() As String
        Get
            Return Resources.GetString("R34960", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34961() As String
        Get
            Return Resources.GetString("R34961", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34962() As String
        Get
            Return Resources.GetString("R34962", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34963() As String
        Get
            Return Resources.GetString("R34963", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34964() As String
        Get
            Return Resources.GetString("R34964", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34965() As String
        Get
            Return Resources.GetString("R34965", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34966() As String
        Get
            Return Resources.GetString("R34966", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34967() As String
        Get
            Return Resources.GetString("R34967", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34968() As String
        Get
            Return Resources.GetString("R34968", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34969() As String
        Get
            Return Resources.GetString("R34969", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34970() As String
        Get
            Return Resources.GetString("R34970", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34971() As String
        Get
            Return Resources.GetString("R34971", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34972() As String
        Get
            Return Resources.GetString("R34972", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34973() As String
        Get
            Return Resources.GetString("R34973", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34974() As String
        Get
            Return Resources.GetString("R34974", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34975() As String
        Get
            Return Resources.GetString("R34975", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34976() As String
        Get
            Return Resources.GetString("R34976", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34977() As String
        Get
            Return Resources.GetString("R34977", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34978() As String
        Get
            Return Resources.GetString("R34978", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34979() As String
        Get
            Return Resources.GetString("R34979", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34980() As String
        Get
            Return Resources.GetString("R34980", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34981() As String
        Get
            Return Resources.GetString("R34981", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34982() As String
        Get
            Return Resources.GetString("R34982", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34983() As String
        Get
            Return Resources.GetString("R34983", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34984() As String
        Get
            Return Resources.GetString("R34984", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34985() As String
        Get
            Return Resources.GetString("R34985", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34986() As String
        Get
            Return Resources.GetString("R34986", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34987() As String
        Get
            Return Resources.GetString("R34987", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34988() As String
        Get
            Return Resources.GetString("R34988", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34989() As String
        Get
            Return Resources.GetString("R34989", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34990() As String
        Get
            Return Resources.GetString("R34990", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34991() As String
        Get
            Return Resources.GetString("R34991", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34992() As String
        Get
            Return Resources.GetString("R34992", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34993() As String
        Get
            Return Resources.GetString("R34993", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34994() As String
        Get
            Return Resources.GetString("R34994", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34995() As String
        Get
            Return Resources.GetString("R34995", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34996() As String
        Get
            Return Resources.GetString("R34996", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34997() As String
        Get
            Return Resources.GetString("R34997", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34998() As String
        Get
            Return Resources.GetString("R34998", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource34999() As String
        Get
            Return Resources.GetString("R34999", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource35 follows Resource34999 because '5' exceeds '4' at the second digit. It also comes
    ''' before Resource35000, of which "35" is a prefix. This mirrors the placement of Resource34
    ''' before Resource34600.
    ''' </summary>
    Friend Shared ReadOnly Property Resource35() As String
        Get
            ' "R35" is looked up the same way as the five-digit keys. The culture argument is the
            ' shared _resourceCulture field, so two reads made before and after that field changes
            ' can return different text.
            Return Resources.GetString("R35", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource35000 starts a run that continues without a break in its final two digits through
    ''' Resource35091.
    ''' </summary>
    Friend Shared ReadOnly Property Resource35000() As String
        Get
            Return Resources.GetString("R35000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35001() As String
        Get
            Return Resources.GetString("R35001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35002() As String
        Get
            Return Resources.GetString("R35002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35003() As String
        Get
            Return Resources.GetString("R35003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35004() As String
        Get
            Return Resources.GetString("R35004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35005() As String
        Get
            Return Resources.GetString("R35005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35006() As String
        Get
            Return Resources.GetString("R35006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35007() As String
        Get
            Return Resources.GetString("R35007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35008() As String
        Get
            Return Resources.GetString("R35008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35009() As String
        Get
            Return Resources.GetString("R35009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35010() As String
        Get
            Return Resources.GetString("R35010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35011() As String
        Get
            Return Resources.GetString("R35011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35012() As String
        Get
            Return Resources.GetString("R35012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35013() As String
        Get
            Return Resources.GetString("R35013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35014() As String
        Get
            Return Resources.GetString("R35014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35015() As String
        Get
            Return Resources.GetString("R35015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35016() As String
        Get
            Return Resources.GetString("R35016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35017() As String
        Get
            Return Resources.GetString("R35017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35018() As String
        Get
            Return Resources.GetString("R35018", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35019() As String
        Get
            Return Resources.GetString("R35019", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35020() As String
        Get
            Return Resources.GetString("R35020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35021() As String
        Get
            Return Resources.GetString("R35021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35022() As String
        Get
            Return Resources.GetString("R35022", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35023() As String
        Get
            Return Resources.GetString("R35023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35024() As String
        Get
            Return Resources.GetString("R35024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35025() As String
        Get
            Return Resources.GetString("R35025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35026() As String
        Get
            Return Resources.GetString("R35026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35027() As String
        Get
            Return Resources.GetString("R35027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35028() As String
        Get
            Return Resources.GetString("R35028", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35029() As String
        Get
            Return Resources.GetString("R35029", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35030() As String
        Get
            Return Resources.GetString("R35030", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35031() As String
        Get
            Return Resources.GetString("R35031", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35032() As String
        Get
            Return Resources.GetString("R35032", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35033() As String
        Get
            Return Resources.GetString("R35033", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35034() As String
        Get
            Return Resources.GetString("R35034", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35035() As String
        Get
            Return Resources.GetString("R35035", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35036() As String
        Get
            Return Resources.GetString("R35036", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35037() As String
        Get
            Return Resources.GetString("R35037", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35038() As String
        Get
            Return Resources.GetString("R35038", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35039() As String
        Get
            Return Resources.GetString("R35039", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' As elsewhere, each property here is a separate getter with its own key literal. Copying a
    ''' block to add a key means changing both the property name and the literal, or two properties
    ''' will read the same entry.
    ''' </summary>
    Friend Shared ReadOnly Property Resource35040() As String
        Get
            Return Resources.GetString("R35040", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35041() As String
        Get
            Return Resources.GetString("R35041", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35042() As String
        Get
            Return Resources.GetString("R35042", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35043() As String
        Get
            Return Resources.GetString("R35043", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35044() As String
        Get
            Return Resources.GetString("R35044", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35045() As String
        Get
            Return Resources.GetString("R35045", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35046() As String
        Get
            Return Resources.GetString("R35046", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35047() As String
        Get
            Return Resources.GetString("R35047", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35048() As String
        Get
            Return Resources.GetString("R35048", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35049() As String
        Get
            Return Resources.GetString("R35049", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35050() As String
        Get
            Return Resources.GetString("R35050", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35051() As String
        Get
            Return Resources.GetString("R35051", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35052() As String
        Get
            Return Resources.GetString("R35052", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35053() As String
        Get
            Return Resources.GetString("R35053", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35054() As String
        Get
            Return Resources.GetString("R35054", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35055() As String
        Get
            Return Resources.GetString("R35055", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35056() As String
        Get
            Return Resources.GetString("R35056", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35057() As String
        Get
            Return Resources.GetString("R35057", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35058() As String
        Get
            Return Resources.GetString("R35058", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35059() As String
        Get
            Return Resources.GetString("R35059", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35060() As String
        Get
            Return Resources.GetString("R35060", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35061() As String
        Get
            Return Resources.GetString("R35061", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35062() As String
        Get
            Return Resources.GetString("R35062", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35063() As String
        Get
            Return Resources.GetString("R35063", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35064() As String
        Get
            Return Resources.GetString("R35064", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35065() As String
        Get
            Return Resources.GetString("R35065", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35066() As String
        Get
            Return Resources.GetString("R35066", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35067() As String
        Get
            Return Resources.GetString("R35067", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35068() As String
        Get
            Return Resources.GetString("R35068", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35069() As String
        Get
            Return Resources.GetString("R35069", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35070() As String
        Get
            Return Resources.GetString("R35070", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35071() As String
        Get
            Return Resources.GetString("R35071", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35072() As String
        Get
            Return Resources.GetString("R35072", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35073() As String
        Get
            Return Resources.GetString("R35073", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35074() As String
        Get
            Return Resources.GetString("R35074", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35075() As String
        Get
            Return Resources.GetString("R35075", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35076() As String
        Get
            Return Resources.GetString("R35076", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35077() As String
        Get
            Return Resources.GetString("R35077", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35078() As String
        Get
            Return Resources.GetString("R35078", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35079() As String
        Get
            Return Resources.GetString("R35079", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35080() As String
        Get
            Return Resources.GetString("R35080", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35081() As String
        Get
            Return Resources.GetString("R35081", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35082() As String
        Get
            Return Resources.GetString("R35082", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35083() As String
        Get
            Return Resources.GetString("R35083", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35084() As String
        Get
            Return Resources.GetString("R35084", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35085() As String
        Get
            Return Resources.GetString("R35085", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35086() As String
        Get
            Return Resources.GetString("R35086", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35087() As String
        Get
            Return Resources.GetString("R35087", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35088() As String
        Get
            Return Resources.GetString("R35088", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35089() As String
        Get
            Return Resources.GetString("R35089", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource35090() As String
        Get
            Return Resources.GetString("R35090", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource35091 is the highest name in text order in this class. A new property such as
    ''' Resource35092 belongs after it. A short name such as Resource36 would also go here, since
    ''' "36" ranks above every "35" name.
    ''' </summary>
    Friend Shared ReadOnly Property Resource35091() As String
        Get
            ' This returns the text for "R35091" under the current _resourceCulture, looked up
            ' fresh on each read like all the other getters above.
            Return Resources.GetString("R35091", _resourceCulture)
        End Get
    End Property
End Class
