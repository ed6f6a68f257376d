Option Compare Text

Partial Friend Class ResourceStrings
    Inherits Object

    ''' <summary>
    ''' Each property in this class follows one pattern: pass a fixed key and the shared
    ''' `_resourceCulture` to `Resources.GetString`, then return the result. Nothing is cached here,
    ''' so every read repeats the lookup. The returned text therefore reflects whatever
    ''' `_resourceCulture` holds at the moment of the read, not when the class was first used.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString50070() As String
        Get
            ' The key literal is the only link between this property and its stored entry. It is
            ' "R" followed by the same digits as the property name, so `ResourceString50070` reads
            ' "R50070". The compiler does not check the literal against the stored entries, so a
            ' typo or a rename on one side still builds and only shows up when the property is
            ' read.
            Return Resources.GetString("R50070", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Being `Shared`, these properties use no instance state. Every caller in the program reads
    ''' through the same `_resourceCulture`, so changing that value changes the language of every
    ''' property here at once. Two reads of the same property on either side of such a change can
    ''' return different text.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString50071() As String
        Get
            ' `Option Compare Text` at the top of the file governs only Visual Basic's own string
            ' comparison operators. It has no bearing on how `GetString` matches this key, so
            ' "R50071" must match the stored key as that method requires.
            Return Resources.GetString("R50071", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' No `Try` block surrounds the lookup. Any exception the call raises, or any value it returns
    ''' for an absent key, goes straight to the caller unchanged.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString50072() As String
        Get
            ' The text is returned as stored, with no trimming, formatting or fallback added. Any
            ' placeholders inside it are left for the caller to fill, for example with
            ' `String.Format`.
            Return Resources.GetString("R50072", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50073() As String
        Get
            Return Resources.GetString("R50073", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50074() As String
        Get
            Return Resources.GetString("R50074", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50075() As String
        Get
            Return Resources.GetString("R50075", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50076() As String
        Get
            Return Resources.GetString("R50076", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50077() As String
        Get
            Return Resources.GetString("R50077", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50078() As String
        Get
            Return Resources.GetString("R50078", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50079() As String
        Get
            Return Resources.GetString("R50079", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50080() As String
        Get
            Return Resources.GetString("R50080", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50081() As String
        Get
            Return Resources.GetString("R50081", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50082() As String
        Get
            Return Resources.GetString("R50082", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50083() As String
        Get
            Return Resources.GetString("R50083", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50084() As String
        Get
            Return Resources.GetString("R50084", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50085() As String
        Get
            Return Resources.GetString("R50085", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50086() As String
        Get
            Return Resources.GetString("R50086", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50087() As String
        Get
            Return Resources.GetString("R50087", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50088() As String
        Get
            Return Resources.GetString("R50088", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50089() As String
        Get
            Return Resources.GetString("R50089", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50090() As String
        Get
            Return Resources.GetString("R50090", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50091() As String
        Get
            Return Resources.GetString("R50091", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50092() As String
        Get
            Return Resources.GetString("R50092", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50093() As String
        Get
            Return Resources.GetString("R50093", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50094() As String
        Get
            Return Resources.GetString("R50094", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50095() As String
        Get
            Return Resources.GetString("R50095", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50096() As String
        Get
            Return Resources.GetString("R50096", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50097() As String
        Get
            Return Resources.GetString("R50097", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50098() As String
        Get
            Return Resources.GetString("R50098", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50099() As String
        Get
            Return Resources.GetString("R50099", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The property name and key digits stay equal even across the hundreds boundary.
    ''' `ResourceString50100` reads "R50100", so code that builds or searches keys by number can
    ''' rely on the name-to-key rule.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString50100() As String
        Get
            Return Resources.GetString("R50100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50101() As String
        Get
            Return Resources.GetString("R50101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50102() As String
        Get
            Return Resources.GetString("R50102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50103() As String
        Get
            Return Resources.GetString("R50103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50104() As String
        Get
            Return Resources.GetString("R50104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50105() As String
        Get
            Return Resources.GetString("R50105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50106() As String
        Get
            Return Resources.GetString("R50106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50107() As String
        Get
            Return Resources.GetString("R50107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50108() As String
        Get
            Return Resources.GetString("R50108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50109() As String
        Get
            Return Resources.GetString("R50109", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50110() As String
        Get
            Return Resources.GetString("R50110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50111() As String
        Get
            Return Resources.GetString("R50111", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50112() As String
        Get
            Return Resources.GetString("R50112", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50113() As String
        Get
            Return Resources.GetString("R50113", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50114() As String
        Get
            Return Resources.GetString("R50114", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50115() As String
        Get
            Return Resources.GetString("R50115", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50116() As String
        Get
            Return Resources.GetString("R50116", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50117() As String
        Get
            Return Resources.GetString("R50117", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50118() As String
        Get
            Return Resources.GetString("R50118", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50119() As String
        Get
            Return Resources.GetString("R50119", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50120() As String
        Get
            Return Resources.GetString("R50120", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50121() As String
        Get
            Return Resources.GetString("R50121", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50122() As String
        Get
            Return Resources.GetString("R50122", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50123() As String
        Get
            Return Resources.GetString("R50123", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50124() As String
        Get
            Return Resources.GetString("R50124", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50125() As String
        Get
            Return Resources.GetString("R50125", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50126() As String
        Get
            Return Resources.GetString("R50126", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50127() As String
        Get
            Return Resources.GetString("R50127", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50128() As String
        Get
            Return Resources.GetString("R50128", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50129() As String
        Get
            Return Resources.GetString("R50129", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50130() As String
        Get
            Return Resources.GetString("R50130", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50131() As String
        Get
            Return Resources.GetString("R50131", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50132() As String
        Get
            Return Resources.GetString("R50132", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50133() As String
        Get
            Return Resources.GetString("R50133", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50134() As String
        Get
            Return Resources.GetString("R50134", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50135() As String
        Get
            Return Resources.GetString("R50135", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50136() As String
        Get
            Return Resources.GetString("R50136", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50137() As String
        Get
            Return Resources.GetString("R50137", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50138() As String
        Get
            Return Resources.GetString("R50138", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50139() As String
        Get
            Return Resources.GetString("R50139", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50140() As String
        Get
            Return Resources.GetString("R50140", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50141() As String
        Get
            Return Resources.GetString("R50141", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50142() As String
        Get
            Return Resources.GetString("R50142", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50143() As String
        Get
            Return Resources.GetString("R50143", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50144() As String
        Get
            Return Resources.GetString("R50144", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50145() As String
        Get
            Return Resources.GetString("R50145", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50146() As String
        Get
            Return Resources.GetString("R50146", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50147() As String
        Get
            Return Resources.GetString("R50147", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50148() As String
        Get
            Return Resources.GetString("R50148", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50149() As String
        Get
            Return Resources.GetString("R50149", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50150() As String
        Get
            Return Resources.GetString("R50150", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50151() As String
        Get
            Return Resources.GetString("R50151", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50152() As String
        Get
            Return Resources.GetString("R50152", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50153() As String
        Get
            Return Resources.GetString("R50153", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50154() As String
        Get
            Return Resources.GetString("R50154", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50155() As String
        Get
            Return Resources.GetString("R50155", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50156() As String
        Get
            Return Resources.GetString("R50156", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50157() As String
        Get
            Return Resources.GetString("R50157", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50158() As String
        Get
            Return Resources.GetString("R50158", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50159() As String
        Get
            Return Resources.GetString("R50159", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50160() As String
        Get
            Return Resources.GetString("R50160", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50161() As String
        Get
            Return Resources.GetString("R50161", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50162() As String
        Get
            Return Resources.GetString("R50162", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50163() As String
        Get
            Return Resources.GetString("R50163", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50164() As String
        Get
            Return Resources.GetString("R50164", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50165() As String
        Get
            Return Resources.GetString("R50165", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50166() As String
        Get
            Return Resources.GetString("R50166", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50167() As String
        Get
            Return Resources.GetString("R50167", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50168() As String
        Get
            Return Resources.GetString("R50168", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50169() As String
        Get
            Return Resources.GetString("R50169", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50170() As String
        Get
            Return Resources.GetString("R50170", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50171() As String
        Get
            Return Resources.GetString("R50171", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50172() As String
        Get
            Return Resources.GetString("R50172", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50173() As String
        Get
            Return Resources.GetString("R50173", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50174() As String
        Get
            Return Resources.GetString("R50174", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50175() As String
        Get
            Return Resources.GetString("R50175", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50176() As String
        Get
            Return Resources.GetString("R50176", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50177() As String
        Get
            Return Resources.GetString("R50177", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50178() As String
        Get
            Return Resources.GetString("R50178", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50179() As String
        Get
            Return Resources.GetString("R50179", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50180() As String
        Get
            Return Resources.GetString("R50180", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50181() As String
        Get
            Return Resources.GetString("R50181", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50182() As String
        Get
            Return Resources.GetString("R50182", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50183() As String
        Get
            Return Resources.GetString("R50183", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50184() As String
        Get
            Return Resources.GetString("R50184", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50185() As String
        Get
            Return Resources.GetString("R50185", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50186() As String
        Get
            Return Resources.GetString("R50186", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50187() As String
        Get
            Return Resources.GetString("R50187", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50188() As String
        Get
            Return Resources.GetString("R50188", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50189() As String
        Get
            Return Resources.GetString("R50189", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50190() As String
        Get
            Return Resources.GetString("R50190", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50191() As String
        Get
            Return Resources.GetString("R50191", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50192() As String
        Get
            Return Resources.GetString("R50192", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50193() As String
        Get
            Return Resources.GetString("R50193", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50194() As String
        Get
            Return Resources.GetString("R50194", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50195() As String
        Get
            Return Resources.GetString("R50195", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50196() As String
        Get
            Return Resources.GetString("R50196", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50197() As String
        Get
            Return Resources.GetString("R50197", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50198() As String
        Get
            Return Resources.GetString("R50198", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50199() As String
        Get
            Return Resources.GetString("R50199", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50200() As String
        Get
            Return Resources.GetString("R50200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50201() As String
        Get
            Return Resources.GetString("R50201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50202() As String
        Get
            Return Resources.GetString("R50202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50203() As String
        Get
            Return Resources.GetString("R50203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50204() As String
        Get
            Return Resources.GetString("R50204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50205() As String
        Get
            Return Resources.GetString("R50205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50206() As String
        Get
            Return Resources.GetString("R50206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50207() As String
        Get
            Return Resources.GetString("R50207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50208() As String
        Get
            Return Resources.GetString("R50208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50209() As String
        Get
            Return Resources.GetString("R50209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50210() As String
        Get
            Return Resources.GetString("R50210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50211() As String
        Get
            Return Resources.GetString("R50211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50212() As String
        Get
            Return Resources.GetString("R50212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50213() As String
        Get
            Return Resources.GetString("R50213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50214() As String
        Get
            Return Resources.GetString("R50214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50215() As String
        Get
            Return Resources.GetString("R50215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50216() As String
        Get
            Return Resources.GetString("R50216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50217() As String
        Get
            Return Resources.GetString("R50217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50218() As String
        Get
            Return Resources.GetString("R50218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50219() As String
        Get
            Return Resources.GetString("R50219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50220() As String
        Get
            Return Resources.GetString("R50220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50221() As String
        Get
            Return Resources.GetString("R50221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50222() As String
        Get
            Return Resources.GetString("R50222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50223() As String
        Get
            Return Resources.GetString("R50223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50224() As String
        Get
            Return Resources.GetString("R50224", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50225() As String
        Get
            Return Resources.GetString("R50225", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50226() As String
        Get
            Return Resources.GetString("R50226", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50227() As String
        Get
            Return Resources.GetString("R50227", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50228() As String
        Get
            Return Resources.GetString("R50228", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50229() As String
        Get
            Return Resources.GetString("R50229", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50230() As String
        Get
            Return Resources.GetString("R50230", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50231() As String
        Get
            Return Resources.GetString("R50231", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50232() As String
        Get
            Return Resources.GetString("R50232", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50233() As String
        Get
            Return Resources.GetString("R50233", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50234() As String
        Get
            Return Resources.GetString("R50234", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50235() As String
        Get
            Return Resources.GetString("R50235", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50236() As String
        Get
            Return Resources.GetString("R50236", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50237() As String
        Get
            Return Resources.GetString("R50237", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50238() As String
        Get
            Return Resources.GetString("R50238", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50239() As String
        Get
            Return Resources.GetString("R50239", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50240() As String
        Get
            Return Resources.GetString("R50240", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50241() As String
        Get
            Return Resources.GetString("R50241", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50242() As String
        Get
            Return Resources.GetString("R50242", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50243() As String
        Get
            Return Resources.GetString("R50243", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50244() As String
        Get
            Return Resources.GetString("R50244", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50245() As String
        Get
            Return Resources.GetString("R50245", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50246() As String
        Get
            Return Resources.GetString("R50246", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50247() As String
        Get
            Return Resources.GetString("R50247", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50248() As String
        Get
            Return Resources.GetString("R50248", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50249() As String
        Get
            Return Resources.GetString("R50249", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50250() As String
        Get
            Return Resources.GetString("R50250", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50251() As String
        Get
            Return Resources.GetString("R50251", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50252() As String
        Get
            Return Resources.GetString("R50252", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50253() As String
        Get
            Return Resources.GetString("R50253", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50254() As String
        Get
            Return Resources.GetString("R50254", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Adding an entry means adding both this property and a stored string with exactly the same
    ''' key. Neither side verifies the other when the program is built.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString50256() As String
        Get
            Return Resources.GetString("R50256", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50257() As String
        Get
            Return Resources.GetString("R50257", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50258() As String
        Get
            Return Resources.GetString("R50258", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50259() As String
        Get
            Return Resources.GetString("R50259", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50260() As String
        Get
            Return Resources.GetString("R50260", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50261() As String
        Get
            Return Resources.GetString("R50261", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50262() As String
        Get
            Return Resources.GetString("R50262", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50263() As String
        Get
            Return Resources.GetString("R50263", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50264() As String
        Get
            Return Resources.GetString("R50264", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50265() As String
        Get
            Return Resources.GetString("R50265", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50266() As String
        Get
            Return Resources.GetString("R50266", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50267() As String
        Get
            Return Resources.GetString("R50267", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50268() As String
        Get
            Return Resources.GetString("R50268", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50269() As String
        Get
            Return Resources.GetString("R50269", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50270() As String
        Get
            Return Resources.GetString("R50270", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50271() As String
        Get
            Return Resources.GetString("R50271", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50272() As String
        Get
            Return Resources.GetString("R50272", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50273() As String
        Get
            Return Resources.GetString("R50273", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50274() As String
        Get
            Return Resources.GetString("R50274", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50275() As String
        Get
            Return Resources.GetString("R50275", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50276() As String
        Get
            Return Resources.GetString("R50276", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50277() As String
        Get
            Return Resources.GetString("R50277", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50278() As String
        Get
            Return Resources.GetString("R50278", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50279() As String
        Get
            Return Resources.GetString("R50279", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50280() As String
        Get
            Return Resources.GetString("R50280", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50281() As String
        Get
            Return Resources.GetString("R50281", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50282() As String
        Get
            Return Resources.GetString("R50282", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50283() As String
        Get
            Return Resources.GetString("R50283", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50284() As String
        Get
            Return Resources.GetString("R50284", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50285() As String
        Get
            Return Resources.GetString("R50285", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50286() As String
        Get
            Return Resources.GetString("R50286", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50287() As String
        Get
            Return Resources.GetString("R50287", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50288() As String
        Get
            Return Resources.GetString("R50288", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50289() As String
        Get
            Return Resources.GetString("R50289", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50290() As String
        Get
            Return Resources.GetString("R50290", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString50291() As String
        Get
            Return Resources.GetString("R50291", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Members follow the text order of their keys, not numeric order. "R51" sorts after "R50291"
    ''' and before "R51100" when compared character by character, which is why this short key sits
    ''' between those two blocks. A new key should be placed by the same text comparison.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString51() As String
        Get
            ' This key has only two digits. Code that assumes every key here is "R" plus five
            ' digits would not match "R51".
            Return Resources.GetString("R51", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From here the keys run in blocks within the 51xxx range. The name-to-key rule still holds
    ''' exactly: `ResourceString51100` reads "R51100".
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString51100() As String
        Get
            Return Resources.GetString("R51100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51102() As String
        Get
            Return Resources.GetString("R51102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51103() As String
        Get
            Return Resources.GetString("R51103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51104() As String
        Get
            Return Resources.GetString("R51104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51105() As String
        Get
            Return Resources.GetString("R51105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51106() As String
        Get
            Return Resources.GetString("R51106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51107() As String
        Get
            Return Resources.GetString("R51107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51108() As String
        Get
            Return Resources.GetString("R51108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51109() As String
        Get
            Return Resources.GetString("R51109", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51110() As String
        Get
            Return Resources.GetString("R51110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51111() As String
        Get
            Return Resources.GetString("R51111", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51112() As String
        Get
            Return Resources.GetString("R51112", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51113() As String
        Get
            Return Resources.GetString("R51113", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51114() As String
        Get
            Return Resources.GetString("R51114", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51115() As String
        Get
            Return Resources.GetString("R51115", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51116() As String
        Get
            Return Resources.GetString("R51116", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This block follows the same per-read lookup. Reading a property in a loop performs the
    ''' lookup on every iteration, so a caller that needs the value repeatedly can store it once, as
    ''' long as it does not expect later culture changes to show.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString51200() As String
        Get
            Return Resources.GetString("R51200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51202() As String
        Get
            Return Resources.GetString("R51202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51203() As String
        Get
            Return Resources.GetString("R51203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51204() As String
        Get
            Return Resources.GetString("R51204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51205() As String
        Get
            Return Resources.GetString("R51205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51206() As String
        Get
            Return Resources.GetString("R51206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51207() As String
        Get
            Return Resources.GetString("R51207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51208() As String
        Get
            Return Resources.GetString("R51208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51209() As String
        Get
            Return Resources.GetString("R51209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51210() As String
        Get
            Return Resources.GetString("R51210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51211() As String
        Get
            Return Resources.GetString("R51211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51212() As String
        Get
            Return Resources.GetString("R51212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51213() As String
        Get
            Return Resources.GetString("R51213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51214() As String
        Get
            Return Resources.GetString("R51214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51215() As String
        Get
            Return Resources.GetString("R51215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51216() As String
        Get
            Return Resources.GetString("R51216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51217() As String
        Get
            Return Resources.GetString("R51217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51218() As String
        Get
            Return Resources.GetString("R51218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51219() As String
        Get
            Return Resources.GetString("R51219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51220() As String
        Get
            Return Resources.GetString("R51220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51221() As String
        Get
            Return Resources.GetString("R51221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51222() As String
        Get
            Return Resources.GetString("R51222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51223() As String
        Get
            Return Resources.GetString("R51223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51224() As String
        Get
            Return Resources.GetString("R51224", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Each property is `ReadOnly` with no setter. The returned string can change only through the
    ''' stored data or through `_resourceCulture`, never by assignment from calling code.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString51301() As String
        Get
            Return Resources.GetString("R51301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51302() As String
        Get
            Return Resources.GetString("R51302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51303() As String
        Get
            Return Resources.GetString("R51303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51304() As String
        Get
            Return Resources.GetString("R51304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51305() As String
        Get
            Return Resources.GetString("R51305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51306() As String
        Get
            Return Resources.GetString("R51306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51401() As String
        Get
            Return Resources.GetString("R51401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51402() As String
        Get
            Return Resources.GetString("R51402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51403() As String
        Get
            Return Resources.GetString("R51403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51404() As String
        Get
            Return Resources.GetString("R51404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51405() As String
        Get
            Return Resources.GetString("R51405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51406() As String
        Get
            Return Resources.GetString("R51406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51407() As String
        Get
            Return Resources.GetString("R51407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51408() As String
        Get
            Return Resources.GetString("R51408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51409() As String
        Get
            Return Resources.GetString("R51409", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This block starts the 515xx keys and keeps the same pattern. `ResourceString51500` maps to
    ''' "R51500", and the next member in text order is `ResourceString51502`.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString51500() As String
        Get
            Return Resources.GetString("R51500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51502() As String
        Get
            Return Resources.GetString("R51502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51503() As String
        Get
            Return Resources.GetString("R51503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51504() As String
        Get
            Return Resources.GetString("R51504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51505() As String
        Get
            Return Resources.GetString("R51505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51506() As String
        Get
            Return Resources.GetString("R51506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51507() As String
        Get
            Return Resources.GetString("R51507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51508() As String
        Get
            Return Resources.GetString("R51508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51509() As String
        Get
            Return Resources.GetString("R51509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51510() As String
        Get
            Return Resources.GetString("R51510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51511() As String
        Get
            Return Resources.GetString("R51511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51512() As String
        Get
            Return Resources.GetString("R51512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51513() As String
        Get
            Return Resources.GetString("R51513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51514() As String
        Get
            Return Resources.GetString("R51514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51515() As String
        Get
            Return Resources.GetString("R51515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51516() As String
        Get
            Return Resources.GetString("R51516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51517() As String
        Get
            Return Resources.GetString("R51517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51518() As String
        Get
            Return Resources.GetString("R51518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51519() As String
        Get
            Return Resources.GetString("R51519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51520() As String
        Get
            Return Resources.GetString("R51520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51521() As String
        Get
            Return Resources.GetString("R51521", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51522() As String
        Get
            Return Resources.GetString("R51522", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51523() As String
        Get
            Return Resources.GetString("R51523", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51524() As String
        Get
            Return Resources.GetString("R51524", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51525() As String
        Get
            Return Resources.GetString("R51525", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51526() As String
        Get
            Return Resources.GetString("R51526", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51527() As String
        Get
            Return Resources.GetString("R51527", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51528() As String
        Get
            Return Resources.GetString("R51528", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51529() As String
        Get
            Return Resources.GetString("R51529", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51530() As String
        Get
            Return Resources.GetString("R51530", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51531() As String
        Get
            Return Resources.GetString("R51531", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51532() As String
        Get
            Return Resources.GetString("R51532", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51533() As String
        Get
            Return Resources.GetString("R51533", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51534() As String
        Get
            Return Resources.GetString("R51534", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51535() As String
        Get
            Return Resources.GetString("R51535", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51536() As String
        Get
            Return Resources.GetString("R51536", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51537() As String
        Get
            Return Resources.GetString("R51537", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51538() As String
        Get
            Return Resources.GetString("R51538", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51539() As String
        Get
            Return Resources.GetString("R51539", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51540() As String
        Get
            Return Resources.GetString("R51540", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51541() As String
        Get
            Return Resources.GetString("R51541", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51542() As String
        Get
            Return Resources.GetString("R51542", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51543() As String
        Get
            Return Resources.GetString("R51543", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51544() As String
        Get
            Return Resources.GetString("R51544", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51545() As String
        Get
            Return Resources.GetString("R51545", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51546() As String
        Get
            Return Resources.GetString("R51546", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51547() As String
        Get
            Return Resources.GetString("R51547", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51548() As String
        Get
            Return Resources.GetString("R51548", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The last block covers the 516xx keys. As above, each Get passes the single shared culture
    ''' value, so these strings switch language together with every other property in the class.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString51600() As String
        Get
            Return Resources.GetString("R51600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51602() As String
        Get
            Return Resources.GetString("R51602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51603() As String
        Get
            Return Resources.GetString("R51603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51604() As String
        Get
            Return Resources.GetString("R51604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51605() As String
        Get
            Return Resources.GetString("R51605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51606() As String
        Get
            Return Resources.GetString("R51606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51607() As String
        Get
            Return Resources.GetString("R51607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51608() As String
        Get
            Return Resources.GetString("R51608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51609() As String
        Get
            Return Resources.GetString("R51609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51610() As String
        Get
            Return Resources.GetString("R51610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51611() As String
        Get
            Return Resources.GetString("R51611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51612() As String
        Get
            Return Resources.GetString("R51612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51613() As String
        Get
            Return Resources.GetString("R51613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString51614() As String
        Get
            Return Resources.GetString("R51614", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' `ResourceString51615` is the final member in text order. A key that sorts after "R51615"
    ''' belongs after this property.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString51615() As String
        Get
            ' This is the same lookup as every other member. A missing or renamed "R51615" entry
            ' is noticed only when this property is read at run time.
            Return Resources.GetString("R51615", _resourceCulture)
        End Get
    End Property
End Class
