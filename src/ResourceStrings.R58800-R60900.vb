Option Compare Text

Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Every property in this part of the class follows the same pattern. A Shared, ReadOnly getter
    ''' passes a fixed key and the shared _resourceCulture value to Resources.GetString, then
    ''' returns the result unchanged. Nothing is cached here, so each read repeats the lookup.
    ''' </summary>
    Friend Shared ReadOnly Property TextR58800() As String
        Get
            ' The lookup uses the literal "R58800"; the property name only mirrors it. Renaming
            ' TextR58800 leaves the lookup untouched. Editing the literal changes which entry
            ' every caller of TextR58800 receives, with no change visible at the call sites.
            Return Resources.GetString("R58800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58801() As String
        Get
            ' _resourceCulture is read on every call, not captured when the class is first used.
            ' Two reads of the same property can therefore return different text if
            ' _resourceCulture changes between them.
            Return Resources.GetString("R58801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58802() As String
        Get
            Return Resources.GetString("R58802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58803() As String
        Get
            Return Resources.GetString("R58803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58804() As String
        Get
            Return Resources.GetString("R58804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58805() As String
        Get
            Return Resources.GetString("R58805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58806() As String
        Get
            Return Resources.GetString("R58806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58807() As String
        Get
            Return Resources.GetString("R58807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58808() As String
        Get
            Return Resources.GetString("R58808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58809() As String
        Get
            Return Resources.GetString("R58809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR58810() As String
        Get
            Return Resources.GetString("R58810", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Members are ordered by comparing key text character by character, not by number. "R59"
    ''' follows "R58810" because the third characters compare '9' after '8'. It precedes "R59000"
    ''' because it is a prefix of that key. Comparing keys as strings this way tells where a new
    ''' member belongs.
    ''' </summary>
    Friend Shared ReadOnly Property TextR59() As String
        Get
            Return Resources.GetString("R59", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59000() As String
        Get
            ' Keys in this block share the "R590" prefix, and their property names carry the same
            ' digits. This keeps a name and its literal visibly paired, which makes a mistyped
            ' literal easier to spot when the block is edited.
            Return Resources.GetString("R59000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59001() As String
        Get
            Return Resources.GetString("R59001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59002() As String
        Get
            Return Resources.GetString("R59002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59003() As String
        Get
            Return Resources.GetString("R59003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59004() As String
        Get
            Return Resources.GetString("R59004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59005() As String
        Get
            Return Resources.GetString("R59005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59006() As String
        Get
            Return Resources.GetString("R59006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59007() As String
        Get
            Return Resources.GetString("R59007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59008() As String
        Get
            Return Resources.GetString("R59008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59009() As String
        Get
            Return Resources.GetString("R59009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59100() As String
        Get
            Return Resources.GetString("R59100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59101() As String
        Get
            Return Resources.GetString("R59101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59102() As String
        Get
            Return Resources.GetString("R59102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59103() As String
        Get
            Return Resources.GetString("R59103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59104() As String
        Get
            Return Resources.GetString("R59104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59105() As String
        Get
            Return Resources.GetString("R59105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59106() As String
        Get
            Return Resources.GetString("R59106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59107() As String
        Get
            Return Resources.GetString("R59107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59108() As String
        Get
            Return Resources.GetString("R59108", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' As with every member here, the getter takes no arguments, so the key is fixed at compile
    ''' time. Only _resourceCulture can vary the result between calls.
    ''' </summary>
    Friend Shared ReadOnly Property TextR59200() As String
        Get
            Return Resources.GetString("R59200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59201() As String
        Get
            Return Resources.GetString("R59201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59202() As String
        Get
            Return Resources.GetString("R59202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59203() As String
        Get
            Return Resources.GetString("R59203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59204() As String
        Get
            Return Resources.GetString("R59204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59205() As String
        Get
            Return Resources.GetString("R59205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59206() As String
        Get
            Return Resources.GetString("R59206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59207() As String
        Get
            Return Resources.GetString("R59207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59208() As String
        Get
            Return Resources.GetString("R59208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59209() As String
        Get
            Return Resources.GetString("R59209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59210() As String
        Get
            Return Resources.GetString("R59210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59211() As String
        Get
            Return Resources.GetString("R59211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59214() As String
        Get
            Return Resources.GetString("R59214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59215() As String
        Get
            Return Resources.GetString("R59215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59216() As String
        Get
            Return Resources.GetString("R59216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59217() As String
        Get
            Return Resources.GetString("R59217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59218() As String
        Get
            Return Resources.GetString("R59218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59219() As String
        Get
            Return Resources.GetString("R59219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59220() As String
        Get
            Return Resources.GetString("R59220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59221() As String
        Get
            Return Resources.GetString("R59221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59222() As String
        Get
            Return Resources.GetString("R59222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59223() As String
        Get
            Return Resources.GetString("R59223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59224() As String
        Get
            Return Resources.GetString("R59224", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59225() As String
        Get
            Return Resources.GetString("R59225", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59226() As String
        Get
            Return Resources.GetString("R59226", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59227() As String
        Get
            Return Resources.GetString("R59227", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59228() As String
        Get
            Return Resources.GetString("R59228", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59229() As String
        Get
            Return Resources.GetString("R59229", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59230() As String
        Get
            Return Resources.GetString("R59230", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Each getter returns whatever Resources.GetString returns for its key, with no trimming,
    ''' formatting or fallback text added in this file. Any such handling has to happen at the call
    ''' site or inside the lookup itself.
    ''' </summary>
    Friend Shared ReadOnly Property TextR59300() As String
        Get
            Return Resources.GetString("R59300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59301() As String
        Get
            Return Resources.GetString("R59301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59302() As String
        Get
            Return Resources.GetString("R59302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59303() As String
        Get
            Return Resources.GetString("R59303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59304() As String
        Get
            Return Resources.GetString("R59304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59400() As String
        Get
            Return Resources.GetString("R59400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59401() As String
        Get
            Return Resources.GetString("R59401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59402() As String
        Get
            Return Resources.GetString("R59402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59403() As String
        Get
            Return Resources.GetString("R59403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59404() As String
        Get
            Return Resources.GetString("R59404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59405() As String
        Get
            Return Resources.GetString("R59405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59406() As String
        Get
            Return Resources.GetString("R59406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59407() As String
        Get
            Return Resources.GetString("R59407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59408() As String
        Get
            Return Resources.GetString("R59408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59409() As String
        Get
            Return Resources.GetString("R59409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59410() As String
        Get
            Return Resources.GetString("R59410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59411() As String
        Get
            Return Resources.GetString("R59411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59412() As String
        Get
            Return Resources.GetString("R59412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59413() As String
        Get
            Return Resources.GetString("R59413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59414() As String
        Get
            Return Resources.GetString("R59414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59415() As String
        Get
            Return Resources.GetString("R59415", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59416() As String
        Get
            Return Resources.GetString("R59416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59455() As String
        Get
            Return Resources.GetString("R59455", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59456() As String
        Get
            Return Resources.GetString("R59456", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59457() As String
        Get
            Return Resources.GetString("R59457", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59500() As String
        Get
            Return Resources.GetString("R59500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59501() As String
        Get
            Return Resources.GetString("R59501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59502() As String
        Get
            Return Resources.GetString("R59502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59503() As String
        Get
            Return Resources.GetString("R59503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59504() As String
        Get
            Return Resources.GetString("R59504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59505() As String
        Get
            Return Resources.GetString("R59505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59506() As String
        Get
            Return Resources.GetString("R59506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59507() As String
        Get
            Return Resources.GetString("R59507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59508() As String
        Get
            Return Resources.GetString("R59508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59509() As String
        Get
            Return Resources.GetString("R59509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59510() As String
        Get
            Return Resources.GetString("R59510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59511() As String
        Get
            Return Resources.GetString("R59511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59512() As String
        Get
            Return Resources.GetString("R59512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59513() As String
        Get
            Return Resources.GetString("R59513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59514() As String
        Get
            Return Resources.GetString("R59514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59515() As String
        Get
            Return Resources.GetString("R59515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59516() As String
        Get
            Return Resources.GetString("R59516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59517() As String
        Get
            Return Resources.GetString("R59517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59518() As String
        Get
            Return Resources.GetString("R59518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59519() As String
        Get
            Return Resources.GetString("R59519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59520() As String
        Get
            Return Resources.GetString("R59520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59521() As String
        Get
            Return Resources.GetString("R59521", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59522() As String
        Get
            Return Resources.GetString("R59522", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59523() As String
        Get
            Return Resources.GetString("R59523", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59524() As String
        Get
            Return Resources.GetString("R59524", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59525() As String
        Get
            Return Resources.GetString("R59525", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59526() As String
        Get
            Return Resources.GetString("R59526", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59527() As String
        Get
            Return Resources.GetString("R59527", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59528() As String
        Get
            Return Resources.GetString("R59528", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59529() As String
        Get
            Return Resources.GetString("R59529", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59530() As String
        Get
            Return Resources.GetString("R59530", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59531() As String
        Get
            Return Resources.GetString("R59531", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59532() As String
        Get
            Return Resources.GetString("R59532", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59533() As String
        Get
            Return Resources.GetString("R59533", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59534() As String
        Get
            Return Resources.GetString("R59534", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59535() As String
        Get
            Return Resources.GetString("R59535", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The ordering rule holds across blocks: "R59535" is followed directly by "R59701". Comparing
    ''' the two keys, the fourth character '5' comes before '7', so the whole R5970x group sorts
    ''' after the R595xx group.
    ''' </summary>
    Friend Shared ReadOnly Property TextR59701() As String
        Get
            Return Resources.GetString("R59701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59702() As String
        Get
            Return Resources.GetString("R59702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59703() As String
        Get
            Return Resources.GetString("R59703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59704() As String
        Get
            Return Resources.GetString("R59704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59705() As String
        Get
            Return Resources.GetString("R59705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59706() As String
        Get
            Return Resources.GetString("R59706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59707() As String
        Get
            Return Resources.GetString("R59707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59708() As String
        Get
            Return Resources.GetString("R59708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59709() As String
        Get
            Return Resources.GetString("R59709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59710() As String
        Get
            Return Resources.GetString("R59710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59711() As String
        Get
            Return Resources.GetString("R59711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59712() As String
        Get
            Return Resources.GetString("R59712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59713() As String
        Get
            Return Resources.GetString("R59713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59714() As String
        Get
            Return Resources.GetString("R59714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59715() As String
        Get
            Return Resources.GetString("R59715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59716() As String
        Get
            Return Resources.GetString("R59716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59717() As String
        Get
            Return Resources.GetString("R59717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59718() As String
        Get
            Return Resources.GetString("R59718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59719() As String
        Get
            Return Resources.GetString("R59719", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59720() As String
        Get
            Return Resources.GetString("R59720", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59721() As String
        Get
            Return Resources.GetString("R59721", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59722() As String
        Get
            Return Resources.GetString("R59722", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59723() As String
        Get
            Return Resources.GetString("R59723", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59724() As String
        Get
            Return Resources.GetString("R59724", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59725() As String
        Get
            Return Resources.GetString("R59725", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59726() As String
        Get
            Return Resources.GetString("R59726", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59727() As String
        Get
            Return Resources.GetString("R59727", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59728() As String
        Get
            Return Resources.GetString("R59728", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59729() As String
        Get
            Return Resources.GetString("R59729", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59730() As String
        Get
            Return Resources.GetString("R59730", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59731() As String
        Get
            Return Resources.GetString("R59731", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59732() As String
        Get
            Return Resources.GetString("R59732", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R59900" follows "R59732" because the fourth characters compare '9' after '7'. The remaining
    ''' digits are not consulted once the fourth characters differ.
    ''' </summary>
    Friend Shared ReadOnly Property TextR59900() As String
        Get
            Return Resources.GetString("R59900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59901() As String
        Get
            Return Resources.GetString("R59901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59902() As String
        Get
            Return Resources.GetString("R59902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59903() As String
        Get
            Return Resources.GetString("R59903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59904() As String
        Get
            Return Resources.GetString("R59904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59905() As String
        Get
            Return Resources.GetString("R59905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59906() As String
        Get
            Return Resources.GetString("R59906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59907() As String
        Get
            Return Resources.GetString("R59907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59908() As String
        Get
            Return Resources.GetString("R59908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59909() As String
        Get
            Return Resources.GetString("R59909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59910() As String
        Get
            Return Resources.GetString("R59910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59911() As String
        Get
            Return Resources.GetString("R59911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR59927() As String
        Get
            Return Resources.GetString("R59927", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R6" sorts after "R59927" because the second characters compare '6' after '5'. It sorts
    ''' before "R60" because it is a prefix of it. This is why a two-character key sits among
    ''' five-digit ones.
    ''' </summary>
    Friend Shared ReadOnly Property TextR6() As String
        Get
            Return Resources.GetString("R6", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60() As String
        Get
            Return Resources.GetString("R60", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R600" comes before "R60000" because it is a prefix of it. The later "R601" follows "R60099"
    ''' because, at the fourth character, '1' comes after '0'. Numeric order would instead put all
    ''' three-digit keys before every five-digit key.
    ''' </summary>
    Friend Shared ReadOnly Property TextR600() As String
        Get
            Return Resources.GetString("R600", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Properties are ReadOnly and Shared, so callers use ResourceStrings.TextR60000 without an
    ''' instance and cannot assign to it. The only way to change its result is through the key
    ''' literal or _resourceCulture.
    ''' </summary>
    Friend Shared ReadOnly Property TextR60000() As String
        Get
            Return Resources.GetString("R60000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60001() As String
        Get
            Return Resources.GetString("R60001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60002() As String
        Get
            Return Resources.GetString("R60002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60003() As String
        Get
            Return Resources.GetString("R60003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60004() As String
        Get
            Return Resources.GetString("R60004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60005() As String
        Get
            Return Resources.GetString("R60005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60006() As String
        Get
            Return Resources.GetString("R60006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60007() As String
        Get
            Return Resources.GetString("R60007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60008() As String
        Get
            Return Resources.GetString("R60008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60009() As String
        Get
            Return Resources.GetString("R60009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60010() As String
        Get
            Return Resources.GetString("R60010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60011() As String
        Get
            Return Resources.GetString("R60011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60012() As String
        Get
            Return Resources.GetString("R60012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60013() As String
        Get
            Return Resources.GetString("R60013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60014() As String
        Get
            Return Resources.GetString("R60014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60015() As String
        Get
            Return Resources.GetString("R60015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60016() As String
        Get
            Return Resources.GetString("R60016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60017() As String
        Get
            Return Resources.GetString("R60017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60018() As String
        Get
            Return Resources.GetString("R60018", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60019() As String
        Get
            Return Resources.GetString("R60019", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60020() As String
        Get
            Return Resources.GetString("R60020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60021() As String
        Get
            Return Resources.GetString("R60021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60022() As String
        Get
            Return Resources.GetString("R60022", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60023() As String
        Get
            Return Resources.GetString("R60023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60024() As String
        Get
            Return Resources.GetString("R60024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60025() As String
        Get
            Return Resources.GetString("R60025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60026() As String
        Get
            Return Resources.GetString("R60026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60027() As String
        Get
            Return Resources.GetString("R60027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60028() As String
        Get
            Return Resources.GetString("R60028", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60029() As String
        Get
            Return Resources.GetString("R60029", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60030() As String
        Get
            Return Resources.GetString("R60030", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60031() As String
        Get
            Return Resources.GetString("R60031", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60032() As String
        Get
            Return Resources.GetString("R60032", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60033() As String
        Get
            Return Resources.GetString("R60033", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60034() As String
        Get
            Return Resources.GetString("R60034", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60035() As String
        Get
            Return Resources.GetString("R60035", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60036() As String
        Get
            Return Resources.GetString("R60036", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60037() As String
        Get
            Return Resources.GetString("R60037", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60038() As String
        Get
            Return Resources.GetString("R60038", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60039() As String
        Get
            Return Resources.GetString("R60039", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60040() As String
        Get
            Return Resources.GetString("R60040", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60041() As String
        Get
            Return Resources.GetString("R60041", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60042() As String
        Get
            Return Resources.GetString("R60042", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60043() As String
        Get
            Return Resources.GetString("R60043", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60044() As String
        Get
            Return Resources.GetString("R60044", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60045() As String
        Get
            Return Resources.GetString("R60045", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60046() As String
        Get
            Return Resources.GetString("R60046", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60047() As String
        Get
            Return Resources.GetString("R60047", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60048() As String
        Get
            Return Resources.GetString("R60048", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60049() As String
        Get
            Return Resources.GetString("R60049", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60050() As String
        Get
            Return Resources.GetString("R60050", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60051() As String
        Get
            Return Resources.GetString("R60051", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60052() As String
        Get
            Return Resources.GetString("R60052", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60053() As String
        Get
            Return Resources.GetString("R60053", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60054() As String
        Get
            Return Resources.GetString("R60054", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60055() As String
        Get
            Return Resources.GetString("R60055", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60056() As String
        Get
            Return Resources.GetString("R60056", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60057() As String
        Get
            Return Resources.GetString("R60057", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60058() As String
        Get
            Return Resources.GetString("R60058", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60059() As String
        Get
            Return Resources.GetString("R60059", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60060() As String
        Get
            Return Resources.GetString("R60060", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60061() As String
        Get
            Return Resources.GetString("R60061", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60062() As String
        Get
            Return Resources.GetString("R60062", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60063() As String
        Get
            Return Resources.GetString("R60063", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60064() As String
        Get
            Return Resources.GetString("R60064", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60065() As String
        Get
            Return Resources.GetString("R60065", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60066() As String
        Get
            Return Resources.GetString("R60066", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60067() As String
        Get
            Return Resources.GetString("R60067", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60068() As String
        Get
            Return Resources.GetString("R60068", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60069() As String
        Get
            Return Resources.GetString("R60069", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60072() As String
        Get
            Return Resources.GetString("R60072", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60073() As String
        Get
            Return Resources.GetString("R60073", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60074() As String
        Get
            Return Resources.GetString("R60074", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60075() As String
        Get
            Return Resources.GetString("R60075", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60076() As String
        Get
            Return Resources.GetString("R60076", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60077() As String
        Get
            Return Resources.GetString("R60077", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60078() As String
        Get
            Return Resources.GetString("R60078", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60079() As String
        Get
            Return Resources.GetString("R60079", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60080() As String
        Get
            Return Resources.GetString("R60080", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60081() As String
        Get
            Return Resources.GetString("R60081", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60082() As String
        Get
            Return Resources.GetString("R60082", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60083() As String
        Get
            Return Resources.GetString("R60083", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60084() As String
        Get
            Return Resources.GetString("R60084", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60085() As String
        Get
            Return Resources.GetString("R60085", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60086() As String
        Get
            Return Resources.GetString("R60086", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60087() As String
        Get
            Return Resources.GetString("R60087", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60088() As String
        Get
            Return Resources.GetString("R60088", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60089() As String
        Get
            Return Resources.GetString("R60089", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60090() As String
        Get
            Return Resources.GetString("R60090", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60091() As String
        Get
            Return Resources.GetString("R60091", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60092() As String
        Get
            Return Resources.GetString("R60092", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60093() As String
        Get
            Return Resources.GetString("R60093", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60094() As String
        Get
            Return Resources.GetString("R60094", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60095() As String
        Get
            Return Resources.GetString("R60095", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60096() As String
        Get
            Return Resources.GetString("R60096", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60097() As String
        Get
            Return Resources.GetString("R60097", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60098() As String
        Get
            Return Resources.GetString("R60098", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60099() As String
        Get
            Return Resources.GetString("R60099", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R601" follows "R60099" and precedes "R602". At the fourth character, '1' lies between the
    ''' '0' of "R60099" and the '2' of "R602".
    ''' </summary>
    Friend Shared ReadOnly Property TextR601() As String
        Get
            Return Resources.GetString("R601", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R602" precedes "R60200" as its prefix. "R603" then follows "R60204" because the fourth
    ''' characters compare '3' after '2'.
    ''' </summary>
    Friend Shared ReadOnly Property TextR602() As String
        Get
            Return Resources.GetString("R602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60200() As String
        Get
            Return Resources.GetString("R60200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60201() As String
        Get
            Return Resources.GetString("R60201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60202() As String
        Get
            Return Resources.GetString("R60202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60203() As String
        Get
            Return Resources.GetString("R60203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60204() As String
        Get
            Return Resources.GetString("R60204", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R603" sits between "R60204" and "R60300". At the fourth character it is greater than '2',
    ''' and it is a prefix of "R60300". It follows the same placement rule as "R601" and "R602".
    ''' </summary>
    Friend Shared ReadOnly Property TextR603() As String
        Get
            Return Resources.GetString("R603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60300() As String
        Get
            Return Resources.GetString("R60300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60301() As String
        Get
            Return Resources.GetString("R60301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60400() As String
        Get
            Return Resources.GetString("R60400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60401() As String
        Get
            Return Resources.GetString("R60401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60402() As String
        Get
            Return Resources.GetString("R60402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60403() As String
        Get
            Return Resources.GetString("R60403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60404() As String
        Get
            Return Resources.GetString("R60404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60405() As String
        Get
            Return Resources.GetString("R60405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60406() As String
        Get
            Return Resources.GetString("R60406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60407() As String
        Get
            Return Resources.GetString("R60407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60408() As String
        Get
            Return Resources.GetString("R60408", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This key forms a group of its own under the "R605" prefix. It is placed between "R60408" and
    ''' "R60600" by the fourth characters '5', '4' and '6'.
    ''' </summary>
    Friend Shared ReadOnly Property TextR60500() As String
        Get
            Return Resources.GetString("R60500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60600() As String
        Get
            Return Resources.GetString("R60600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60601() As String
        Get
            Return Resources.GetString("R60601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60602() As String
        Get
            Return Resources.GetString("R60602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60603() As String
        Get
            Return Resources.GetString("R60603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60604() As String
        Get
            Return Resources.GetString("R60604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60605() As String
        Get
            Return Resources.GetString("R60605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60606() As String
        Get
            Return Resources.GetString("R60606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60607() As String
        Get
            Return Resources.GetString("R60607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60608() As String
        Get
            Return Resources.GetString("R60608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60609() As String
        Get
            Return Resources.GetString("R60609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60610() As String
        Get
            Return Resources.GetString("R60610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60611() As String
        Get
            Return Resources.GetString("R60611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60612() As String
        Get
            Return Resources.GetString("R60612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60613() As String
        Get
            Return Resources.GetString("R60613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60701() As String
        Get
            Return Resources.GetString("R60701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60702() As String
        Get
            Return Resources.GetString("R60702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60703() As String
        Get
            Return Resources.GetString("R60703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60704() As String
        Get
            Return Resources.GetString("R60704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60705() As String
        Get
            Return Resources.GetString("R60705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60706() As String
        Get
            Return Resources.GetString("R60706", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Keys from "R60800" through "R60828" all share the same first four characters. Their relative
    ''' order therefore comes from the last two digits, which here also matches numeric order.
    ''' </summary>
    Friend Shared ReadOnly Property TextR60800() As String
        Get
            Return Resources.GetString("R60800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60801() As String
        Get
            Return Resources.GetString("R60801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60802() As String
        Get
            Return Resources.GetString("R60802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60803() As String
        Get
            Return Resources.GetString("R60803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60804() As String
        Get
            Return Resources.GetString("R60804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60805() As String
        Get
            Return Resources.GetString("R60805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60806() As String
        Get
            Return Resources.GetString("R60806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60807() As String
        Get
            Return Resources.GetString("R60807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60808() As String
        Get
            Return Resources.GetString("R60808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60809() As String
        Get
            Return Resources.GetString("R60809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60810() As String
        Get
            Return Resources.GetString("R60810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60811() As String
        Get
            Return Resources.GetString("R60811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60812() As String
        Get
            Return Resources.GetString("R60812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60813() As String
        Get
            Return Resources.GetString("R60813", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60814() As String
        Get
            Return Resources.GetString("R60814", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60815() As String
        Get
            Return Resources.GetString("R60815", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60816() As String
        Get
            Return Resources.GetString("R60816", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60817() As String
        Get
            Return Resources.GetString("R60817", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60818() As String
        Get
            Return Resources.GetString("R60818", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60819() As String
        Get
            Return Resources.GetString("R60819", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60820() As String
        Get
            Return Resources.GetString("R60820", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60821() As String
        Get
            Return Resources.GetString("R60821", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60822() As String
        Get
            Return Resources.GetString("R60822", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60823() As String
        Get
            Return Resources.GetString("R60823", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60824() As String
        Get
            Return Resources.GetString("R60824", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60825() As String
        Get
            Return Resources.GetString("R60825", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60826() As String
        Get
            Return Resources.GetString("R60826", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60827() As String
        Get
            Return Resources.GetString("R60827", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TextR60828() As String
        Get
            Return Resources.GetString("R60828", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R60900" is the greatest key in this part of the class. It comes after "R60828" because the
    ''' fourth characters compare '9' after '8'.
    ''' </summary>
    Friend Shared ReadOnly Property TextR60900() As String
        Get
            Return Resources.GetString("R60900", _resourceCulture)
        End Get
    End Property
End Class
