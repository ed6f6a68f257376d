Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Each read of this property calls Resources.GetString with the literal key "R47502" and the
    ''' shared _resourceCulture, and returns that result unchanged. The property keeps no copy, so
    ''' two reads on either side of a change to _resourceCulture can return different text. Every
    ''' property down to Message50069 has this shape, and each key is the letter R followed by the
    ''' digits in the property's name.
    ''' </summary>
    Friend Shared ReadOnly Property Message47502() As String
        Get
            ' The key is a string literal and is not built from the property name. Renaming
            ' Message47502 therefore leaves the lookup on "R47502". Any rename or new entry must
            ' keep the name and the literal in step by hand, or callers will receive the text
            ' stored under a different key.
            Return Resources.GetString("R47502", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Shared together with ReadOnly means callers write ResourceStrings.Message47503 without an
    ''' instance, and no setter exists. The returned text can therefore change only through the
    ''' resource data or through _resourceCulture. Friend limits these members to code in the same
    ''' assembly.
    ''' </summary>
    Friend Shared ReadOnly Property Message47503() As String
        Get
            Return Resources.GetString("R47503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47504() As String
        Get
            Return Resources.GetString("R47504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47505() As String
        Get
            Return Resources.GetString("R47505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47506() As String
        Get
            Return Resources.GetString("R47506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47507() As String
        Get
            Return Resources.GetString("R47507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47508() As String
        Get
            Return Resources.GetString("R47508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47600() As String
        Get
            Return Resources.GetString("R47600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47601() As String
        Get
            Return Resources.GetString("R47601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47602() As String
        Get
            Return Resources.GetString("R47602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47650() As String
        Get
            Return Resources.GetString("R47650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47651() As String
        Get
            Return Resources.GetString("R47651", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47652() As String
        Get
            Return Resources.GetString("R47652", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47653() As String
        Get
            Return Resources.GetString("R47653", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47654() As String
        Get
            Return Resources.GetString("R47654", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47655() As String
        Get
            Return Resources.GetString("R47655", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message47700 follows the same pattern and reads key "R47700" on every access. Its position
    ''' among the others has no effect at run time, because each property is looked up by name and
    ''' not by order.
    ''' </summary>
    Friend Shared ReadOnly Property Message47700() As String
        Get
            Return Resources.GetString("R47700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47750() As String
        Get
            Return Resources.GetString("R47750", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47751() As String
        Get
            Return Resources.GetString("R47751", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47800() As String
        Get
            Return Resources.GetString("R47800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47801() As String
        Get
            Return Resources.GetString("R47801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47850() As String
        Get
            Return Resources.GetString("R47850", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47851() As String
        Get
            Return Resources.GetString("R47851", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47852() As String
        Get
            Return Resources.GetString("R47852", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47900() As String
        Get
            Return Resources.GetString("R47900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47901() As String
        Get
            Return Resources.GetString("R47901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47902() As String
        Get
            Return Resources.GetString("R47902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47903() As String
        Get
            Return Resources.GetString("R47903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message47904() As String
        Get
            Return Resources.GetString("R47904", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message48 sits between Message47904 and Message48000 because the members follow the text
    ''' order of their names, not numeric order. Comparing "Message47904" with "Message48" character
    ''' by character, the first difference is '7' against '8', so 47904 comes first. "Message48" is
    ''' a prefix of "Message48000", so it comes before that name.
    ''' </summary>
    Friend Shared ReadOnly Property Message48() As String
        Get
            ' The short literal still follows the R-plus-digits rule, so Message48 reads "R48" and
            ' not any of the longer keys that begin with the same three characters.
            Return Resources.GetString("R48", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48000() As String
        Get
            Return Resources.GetString("R48000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48001() As String
        Get
            Return Resources.GetString("R48001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48002() As String
        Get
            Return Resources.GetString("R48002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48003() As String
        Get
            Return Resources.GetString("R48003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48004() As String
        Get
            Return Resources.GetString("R48004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48005() As String
        Get
            Return Resources.GetString("R48005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48006() As String
        Get
            Return Resources.GetString("R48006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48007() As String
        Get
            Return Resources.GetString("R48007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48008() As String
        Get
            Return Resources.GetString("R48008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48009() As String
        Get
            Return Resources.GetString("R48009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48010() As String
        Get
            Return Resources.GetString("R48010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48011() As String
        Get
            Return Resources.GetString("R48011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48012() As String
        Get
            Return Resources.GetString("R48012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48013() As String
        Get
            Return Resources.GetString("R48013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48050() As String
        Get
            Return Resources.GetString("R48050", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48100() As String
        Get
            Return Resources.GetString("R48100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48102() As String
        Get
            Return Resources.GetString("R48102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48200() As String
        Get
            Return Resources.GetString("R48200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48250() As String
        Get
            Return Resources.GetString("R48250", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48251() As String
        Get
            Return Resources.GetString("R48251", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48252() As String
        Get
            Return Resources.GetString("R48252", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48253() As String
        Get
            Return Resources.GetString("R48253", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48254() As String
        Get
            Return Resources.GetString("R48254", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48300() As String
        Get
            Return Resources.GetString("R48300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48350() As String
        Get
            Return Resources.GetString("R48350", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48351() As String
        Get
            Return Resources.GetString("R48351", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48352() As String
        Get
            Return Resources.GetString("R48352", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48353() As String
        Get
            Return Resources.GetString("R48353", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48354() As String
        Get
            Return Resources.GetString("R48354", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48355() As String
        Get
            Return Resources.GetString("R48355", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48400() As String
        Get
            Return Resources.GetString("R48400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48401() As String
        Get
            Return Resources.GetString("R48401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48402() As String
        Get
            Return Resources.GetString("R48402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48403() As String
        Get
            Return Resources.GetString("R48403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48500() As String
        Get
            Return Resources.GetString("R48500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48501() As String
        Get
            Return Resources.GetString("R48501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48502() As String
        Get
            Return Resources.GetString("R48502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48503() As String
        Get
            Return Resources.GetString("R48503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48505() As String
        Get
            Return Resources.GetString("R48505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48506() As String
        Get
            Return Resources.GetString("R48506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48507() As String
        Get
            Return Resources.GetString("R48507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48510() As String
        Get
            Return Resources.GetString("R48510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48511() As String
        Get
            Return Resources.GetString("R48511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48512() As String
        Get
            Return Resources.GetString("R48512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48513() As String
        Get
            Return Resources.GetString("R48513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48514() As String
        Get
            Return Resources.GetString("R48514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48515() As String
        Get
            Return Resources.GetString("R48515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48516() As String
        Get
            Return Resources.GetString("R48516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48517() As String
        Get
            Return Resources.GetString("R48517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48518() As String
        Get
            Return Resources.GetString("R48518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48519() As String
        Get
            Return Resources.GetString("R48519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48520() As String
        Get
            Return Resources.GetString("R48520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48521() As String
        Get
            Return Resources.GetString("R48521", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message48700 starts a long run of keys. Each key is read afresh on every access, so code
    ''' that reads the same message many times in a loop repeats the GetString call each time. A
    ''' caller can hold the string in a local variable if it needs one value across a whole
    ''' operation, even when _resourceCulture changes meanwhile.
    ''' </summary>
    Friend Shared ReadOnly Property Message48700() As String
        Get
            Return Resources.GetString("R48700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48701() As String
        Get
            Return Resources.GetString("R48701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48702() As String
        Get
            Return Resources.GetString("R48702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48703() As String
        Get
            Return Resources.GetString("R48703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48704() As String
        Get
            Return Resources.GetString("R48704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48705() As String
        Get
            Return Resources.GetString("R48705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48706() As String
        Get
            Return Resources.GetString("R48706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48707() As String
        Get
            Return Resources.GetString("R48707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48708() As String
        Get
            Return Resources.GetString("R48708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48710() As String
        Get
            Return Resources.GetString("R48710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48711() As String
        Get
            Return Resources.GetString("R48711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48712() As String
        Get
            Return Resources.GetString("R48712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48713() As String
        Get
            Return Resources.GetString("R48713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48714() As String
        Get
            Return Resources.GetString("R48714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48715() As String
        Get
            Return Resources.GetString("R48715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48716() As String
        Get
            Return Resources.GetString("R48716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48717() As String
        Get
            Return Resources.GetString("R48717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48718() As String
        Get
            Return Resources.GetString("R48718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48719() As String
        Get
            Return Resources.GetString("R48719", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48720() As String
        Get
            Return Resources.GetString("R48720", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48721() As String
        Get
            Return Resources.GetString("R48721", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48722() As String
        Get
            Return Resources.GetString("R48722", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48723() As String
        Get
            Return Resources.GetString("R48723", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48724() As String
        Get
            Return Resources.GetString("R48724", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48725() As String
        Get
            Return Resources.GetString("R48725", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48730() As String
        Get
            Return Resources.GetString("R48730", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48736() As String
        Get
            Return Resources.GetString("R48736", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48737() As String
        Get
            Return Resources.GetString("R48737", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48738() As String
        Get
            Return Resources.GetString("R48738", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48740() As String
        Get
            Return Resources.GetString("R48740", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48741() As String
        Get
            Return Resources.GetString("R48741", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48742() As String
        Get
            Return Resources.GetString("R48742", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48750() As String
        Get
            Return Resources.GetString("R48750", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48751() As String
        Get
            Return Resources.GetString("R48751", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48752() As String
        Get
            Return Resources.GetString("R48752", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48753() As String
        Get
            Return Resources.GetString("R48753", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48754() As String
        Get
            Return Resources.GetString("R48754", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48755() As String
        Get
            Return Resources.GetString("R48755", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48756() As String
        Get
            Return Resources.GetString("R48756", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48757() As String
        Get
            Return Resources.GetString("R48757", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48760() As String
        Get
            Return Resources.GetString("R48760", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48761() As String
        Get
            Return Resources.GetString("R48761", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48762() As String
        Get
            Return Resources.GetString("R48762", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48763() As String
        Get
            Return Resources.GetString("R48763", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48764() As String
        Get
            Return Resources.GetString("R48764", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48766() As String
        Get
            Return Resources.GetString("R48766", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48767() As String
        Get
            Return Resources.GetString("R48767", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48768() As String
        Get
            Return Resources.GetString("R48768", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48769() As String
        Get
            Return Resources.GetString("R48769", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48770() As String
        Get
            Return Resources.GetString("R48770", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48771() As String
        Get
            Return Resources.GetString("R48771", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48772() As String
        Get
            Return Resources.GetString("R48772", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48773() As String
        Get
            Return Resources.GetString("R48773", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48774() As String
        Get
            Return Resources.GetString("R48774", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48780() As String
        Get
            Return Resources.GetString("R48780", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48781() As String
        Get
            Return Resources.GetString("R48781", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48790() As String
        Get
            Return Resources.GetString("R48790", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48791() As String
        Get
            Return Resources.GetString("R48791", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48792() As String
        Get
            Return Resources.GetString("R48792", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48800() As String
        Get
            Return Resources.GetString("R48800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48801() As String
        Get
            Return Resources.GetString("R48801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48802() As String
        Get
            Return Resources.GetString("R48802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48810() As String
        Get
            Return Resources.GetString("R48810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48811() As String
        Get
            Return Resources.GetString("R48811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48820() As String
        Get
            Return Resources.GetString("R48820", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48821() As String
        Get
            Return Resources.GetString("R48821", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48822() As String
        Get
            Return Resources.GetString("R48822", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48823() As String
        Get
            Return Resources.GetString("R48823", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48824() As String
        Get
            Return Resources.GetString("R48824", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48830() As String
        Get
            Return Resources.GetString("R48830", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48831() As String
        Get
            Return Resources.GetString("R48831", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48832() As String
        Get
            Return Resources.GetString("R48832", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48833() As String
        Get
            Return Resources.GetString("R48833", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48834() As String
        Get
            Return Resources.GetString("R48834", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48835() As String
        Get
            Return Resources.GetString("R48835", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48836() As String
        Get
            Return Resources.GetString("R48836", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48837() As String
        Get
            Return Resources.GetString("R48837", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48838() As String
        Get
            Return Resources.GetString("R48838", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48839() As String
        Get
            Return Resources.GetString("R48839", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48840() As String
        Get
            Return Resources.GetString("R48840", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48841() As String
        Get
            Return Resources.GetString("R48841", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48842() As String
        Get
            Return Resources.GetString("R48842", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48843() As String
        Get
            Return Resources.GetString("R48843", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48844() As String
        Get
            Return Resources.GetString("R48844", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message48845() As String
        Get
            Return Resources.GetString("R48845", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message49 is placed after Message48845 and before Message49000 by the same text ordering.
    ''' "48845" sorts below "49" because '8' is less than '9' at the second digit, and "Message49"
    ''' is a prefix of "Message49000". Its key is the literal "R49".
    ''' </summary>
    Friend Shared ReadOnly Property Message49() As String
        Get
            Return Resources.GetString("R49", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49000() As String
        Get
            Return Resources.GetString("R49000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49001() As String
        Get
            Return Resources.GetString("R49001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49002() As String
        Get
            Return Resources.GetString("R49002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49003() As String
        Get
            Return Resources.GetString("R49003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49004() As String
        Get
            Return Resources.GetString("R49004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49005() As String
        Get
            Return Resources.GetString("R49005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49006() As String
        Get
            Return Resources.GetString("R49006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49007() As String
        Get
            Return Resources.GetString("R49007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49008() As String
        Get
            Return Resources.GetString("R49008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49009() As String
        Get
            Return Resources.GetString("R49009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49010() As String
        Get
            Return Resources.GetString("R49010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49011() As String
        Get
            Return Resources.GetString("R49011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49100() As String
        Get
            Return Resources.GetString("R49100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49101() As String
        Get
            Return Resources.GetString("R49101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49102() As String
        Get
            Return Resources.GetString("R49102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49103() As String
        Get
            Return Resources.GetString("R49103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49104() As String
        Get
            Return Resources.GetString("R49104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49105() As String
        Get
            Return Resources.GetString("R49105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49106() As String
        Get
            Return Resources.GetString("R49106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49107() As String
        Get
            Return Resources.GetString("R49107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49108() As String
        Get
            Return Resources.GetString("R49108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49200() As String
        Get
            Return Resources.GetString("R49200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49201() As String
        Get
            Return Resources.GetString("R49201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49202() As String
        Get
            Return Resources.GetString("R49202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49203() As String
        Get
            Return Resources.GetString("R49203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49204() As String
        Get
            Return Resources.GetString("R49204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49205() As String
        Get
            Return Resources.GetString("R49205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49206() As String
        Get
            Return Resources.GetString("R49206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49207() As String
        Get
            Return Resources.GetString("R49207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49208() As String
        Get
            Return Resources.GetString("R49208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49209() As String
        Get
            Return Resources.GetString("R49209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49210() As String
        Get
            Return Resources.GetString("R49210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49211() As String
        Get
            Return Resources.GetString("R49211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49212() As String
        Get
            Return Resources.GetString("R49212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49213() As String
        Get
            Return Resources.GetString("R49213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49214() As String
        Get
            Return Resources.GetString("R49214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49215() As String
        Get
            Return Resources.GetString("R49215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49216() As String
        Get
            Return Resources.GetString("R49216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49217() As String
        Get
            Return Resources.GetString("R49217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49218() As String
        Get
            Return Resources.GetString("R49218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49219() As String
        Get
            Return Resources.GetString("R49219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49220() As String
        Get
            Return Resources.GetString("R49220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49221() As String
        Get
            Return Resources.GetString("R49221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49222() As String
        Get
            Return Resources.GetString("R49222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49223() As String
        Get
            Return Resources.GetString("R49223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49224() As String
        Get
            Return Resources.GetString("R49224", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49225() As String
        Get
            Return Resources.GetString("R49225", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49226() As String
        Get
            Return Resources.GetString("R49226", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49227() As String
        Get
            Return Resources.GetString("R49227", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49700() As String
        Get
            Return Resources.GetString("R49700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49701() As String
        Get
            Return Resources.GetString("R49701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49702() As String
        Get
            Return Resources.GetString("R49702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49703() As String
        Get
            Return Resources.GetString("R49703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49704() As String
        Get
            Return Resources.GetString("R49704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49705() As String
        Get
            Return Resources.GetString("R49705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49706() As String
        Get
            Return Resources.GetString("R49706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49707() As String
        Get
            Return Resources.GetString("R49707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49708() As String
        Get
            Return Resources.GetString("R49708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49709() As String
        Get
            Return Resources.GetString("R49709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49710() As String
        Get
            Return Resources.GetString("R49710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49711() As String
        Get
            Return Resources.GetString("R49711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49712() As String
        Get
            Return Resources.GetString("R49712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49713() As String
        Get
            Return Resources.GetString("R49713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49714() As String
        Get
            Return Resources.GetString("R49714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49715() As String
        Get
            Return Resources.GetString("R49715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49716() As String
        Get
            Return Resources.GetString("R49716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49717() As String
        Get
            Return Resources.GetString("R49717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49718() As String
        Get
            Return Resources.GetString("R49718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49719() As String
        Get
            Return Resources.GetString("R49719", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49720() As String
        Get
            Return Resources.GetString("R49720", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49721() As String
        Get
            Return Resources.GetString("R49721", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49722() As String
        Get
            Return Resources.GetString("R49722", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49723() As String
        Get
            Return Resources.GetString("R49723", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49800() As String
        Get
            Return Resources.GetString("R49800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49801() As String
        Get
            Return Resources.GetString("R49801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49802() As String
        Get
            Return Resources.GetString("R49802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49803() As String
        Get
            Return Resources.GetString("R49803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49804() As String
        Get
            Return Resources.GetString("R49804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49805() As String
        Get
            Return Resources.GetString("R49805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49806() As String
        Get
            Return Resources.GetString("R49806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49807() As String
        Get
            Return Resources.GetString("R49807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49808() As String
        Get
            Return Resources.GetString("R49808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49809() As String
        Get
            Return Resources.GetString("R49809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49810() As String
        Get
            Return Resources.GetString("R49810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49811() As String
        Get
            Return Resources.GetString("R49811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49812() As String
        Get
            Return Resources.GetString("R49812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49813() As String
        Get
            Return Resources.GetString("R49813", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49814() As String
        Get
            Return Resources.GetString("R49814", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49900() As String
        Get
            Return Resources.GetString("R49900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49901() As String
        Get
            Return Resources.GetString("R49901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49903() As String
        Get
            Return Resources.GetString("R49903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49904() As String
        Get
            Return Resources.GetString("R49904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49905() As String
        Get
            Return Resources.GetString("R49905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49906() As String
        Get
            Return Resources.GetString("R49906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49907() As String
        Get
            Return Resources.GetString("R49907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49908() As String
        Get
            Return Resources.GetString("R49908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49909() As String
        Get
            Return Resources.GetString("R49909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message49910() As String
        Get
            Return Resources.GetString("R49910", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message5 follows Message49910 and precedes Message50. The first digit '4' sorts below '5',
    ''' and "Message5" is a prefix of "Message50". This is why the range R47502-R50069 in the file
    ''' name holds in text order, even though R5, R48 and R49 lie far outside it numerically.
    ''' </summary>
    Friend Shared ReadOnly Property Message5() As String
        Get
            ' As everywhere in this class, the one-digit key "R5" is passed with _resourceCulture.
            ' The text returned for it depends on the culture held at the moment of the read.
            Return Resources.GetString("R5", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message50 comes before Message50000 because its name is a prefix of that longer name. Its
    ''' literal "R50" must stay distinct from "R50000" when either entry is edited.
    ''' </summary>
    Friend Shared ReadOnly Property Message50() As String
        Get
            Return Resources.GetString("R50", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message50000 begins a contiguous run up to Message50069. Each property in the run differs
    ''' from its neighbour only in the final digits of both its name and its key literal. When
    ''' copying a neighbour to add an entry, update both places.
    ''' </summary>
    Friend Shared ReadOnly Property Message50000() As String
        Get
            Return Resources.GetString("R50000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50001() As String
        Get
            Return Resources.GetString("R50001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50002() As String
        Get
            Return Resources.GetString("R50002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50003() As String
        Get
            Return Resources.GetString("R50003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50004() As String
        Get
            Return Resources.GetString("R50004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50005() As String
        Get
            Return Resources.GetString("R50005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50006() As String
        Get
            Return Resources.GetString("R50006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50007() As String
        Get
            Return Resources.GetString("R50007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50008() As String
        Get
            Return Resources.GetString("R50008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50009() As String
        Get
            Return Resources.GetString("R50009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50010() As String
        Get
            Return Resources.GetString("R50010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50011() As String
        Get
            Return Resources.GetString("R50011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50012() As String
        Get
            Return Resources.GetString("R50012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50013() As String
        Get
            Return Resources.GetString("R50013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50014() As String
        Get
            Return Resources.GetString("R50014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50015() As String
        Get
            Return Resources.GetString("R50015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50016() As String
        Get
            Return Resources.GetString("R50016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50017() As String
        Get
            Return Resources.GetString("R50017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50018() As String
        Get
            Return Resources.GetString("R50018", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50019() As String
        Get
            Return Resources.GetString("R50019", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50020() As String
        Get
            Return Resources.GetString("R50020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50021() As String
        Get
            Return Resources.GetString("R50021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50022() As String
        Get
            Return Resources.GetString("R50022", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50023() As String
        Get
            Return Resources.GetString("R50023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50024() As String
        Get
            Return Resources.GetString("R50024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50025() As String
        Get
            Return Resources.GetString("R50025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50026() As String
        Get
            Return Resources.GetString("R50026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50027() As String
        Get
            Return Resources.GetString("R50027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50028() As String
        Get
            Return Resources.GetString("R50028", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50029() As String
        Get
            Return Resources.GetString("R50029", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50030() As String
        Get
            Return Resources.GetString("R50030", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50031() As String
        Get
            Return Resources.GetString("R50031", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50032() As String
        Get
            Return Resources.GetString("R50032", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50033() As String
        Get
            Return Resources.GetString("R50033", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50034() As String
        Get
            Return Resources.GetString("R50034", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50035() As String
        Get
            Return Resources.GetString("R50035", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50036() As String
        Get
            Return Resources.GetString("R50036", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50037() As String
        Get
            Return Resources.GetString("R50037", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50038() As String
        Get
            Return Resources.GetString("R50038", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50039() As String
        Get
            Return Resources.GetString("R50039", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50040() As String
        Get
            Return Resources.GetString("R50040", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50041() As String
        Get
            Return Resources.GetString("R50041", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50042() As String
        Get
            Return Resources.GetString("R50042", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50043() As String
        Get
            Return Resources.GetString("R50043", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50044() As String
        Get
            Return Resources.GetString("R50044", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50045() As String
        Get
            Return Resources.GetString("R50045", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50046() As String
        Get
            Return Resources.GetString("R50046", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50047() As String
        Get
            Return Resources.GetString("R50047", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50048() As String
        Get
            Return Resources.GetString("R50048", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50049() As String
        Get
            Return Resources.GetString("R50049", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50050() As String
        Get
            Return Resources.GetString("R50050", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50051() As String
        Get
            Return Resources.GetString("R50051", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50052() As String
        Get
            Return Resources.GetString("R50052", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50053() As String
        Get
            Return Resources.GetString("R50053", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50054() As String
        Get
            Return Resources.GetString("R50054", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50055() As String
        Get
            Return Resources.GetString("R50055", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50056() As String
        Get
            Return Resources.GetString("R50056", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50057() As String
        Get
            Return Resources.GetString("R50057", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50058() As String
        Get
            Return Resources.GetString("R50058", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50059() As String
        Get
            Return Resources.GetString("R50059", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50060() As String
        Get
            Return Resources.GetString("R50060", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50061() As String
        Get
            Return Resources.GetString("R50061", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50062() As String
        Get
            Return Resources.GetString("R50062", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50063() As String
        Get
            Return Resources.GetString("R50063", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50064() As String
        Get
            Return Resources.GetString("R50064", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50065() As String
        Get
            Return Resources.GetString("R50065", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50066() As String
        Get
            Return Resources.GetString("R50066", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50067() As String
        Get
            Return Resources.GetString("R50067", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message50068() As String
        Get
            Return Resources.GetString("R50068", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message50069 reads key "R50069", which is the upper end of the range in the file name. A new
    ''' member whose name sorts after "Message50069" falls outside that range in text order.
    ''' </summary>
    Friend Shared ReadOnly Property Message50069() As String
        Get
            Return Resources.GetString("R50069", _resourceCulture)
        End Get
    End Property

End Class
