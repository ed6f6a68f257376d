Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Every property below has the same shape: a Shared, read-only, Friend property whose getter
    ''' hands a fixed key and the shared _resourceCulture to Resources.GetString and returns the
    ''' result unchanged. Nothing is stored in the class, so each read does a fresh lookup. No
    ''' instance is needed; callers write ResourceStrings.LocalizedText51616. Friend scope means
    ''' only code in the same assembly can read these properties.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText51616() As String
        Get
            ' The key is R followed by the same digits as the property name, so LocalizedText51616
            ' reads R51616. The key is a plain string literal, so the compiler cannot catch it
            ' drifting from the property name or from the resource data. Renaming either side
            ' means editing this literal by hand. Whatever GetString returns, including for a key
            ' it does not hold, is passed straight back with no check or default.
            Return Resources.GetString("R51616", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' There is no Set accessor, so any assignment to these properties fails at compile time. The
    ''' only way to change what they return is to change the resource data behind Resources or the
    ''' value of _resourceCulture.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText51617() As String
        Get
            ' The culture argument is read each time the getter runs, not captured once. If
            ' _resourceCulture changes between two reads of LocalizedText51617, the second read
            ' looks up R51617 under the new culture and can return different text.
            Return Resources.GetString("R51617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51618() As String
        Get
            Return Resources.GetString("R51618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51619() As String
        Get
            Return Resources.GetString("R51619", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51620() As String
        Get
            Return Resources.GetString("R51620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51621() As String
        Get
            Return Resources.GetString("R51621", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The members run in the text order of their keys. R51621 is followed directly by R51700, and
    ''' R51705 by R51707. A new property can keep this layout by being placed where its key falls in
    ''' that order. The numeric value of a key plays no part in the lookup itself.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText51700() As String
        Get
            Return Resources.GetString("R51700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51701() As String
        Get
            Return Resources.GetString("R51701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51702() As String
        Get
            Return Resources.GetString("R51702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51703() As String
        Get
            Return Resources.GetString("R51703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51704() As String
        Get
            Return Resources.GetString("R51704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51705() As String
        Get
            Return Resources.GetString("R51705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51707() As String
        Get
            Return Resources.GetString("R51707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51708() As String
        Get
            Return Resources.GetString("R51708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51709() As String
        Get
            Return Resources.GetString("R51709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51710() As String
        Get
            Return Resources.GetString("R51710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51711() As String
        Get
            Return Resources.GetString("R51711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51712() As String
        Get
            Return Resources.GetString("R51712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51713() As String
        Get
            Return Resources.GetString("R51713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51714() As String
        Get
            Return Resources.GetString("R51714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51715() As String
        Get
            Return Resources.GetString("R51715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51716() As String
        Get
            Return Resources.GetString("R51716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51717() As String
        Get
            Return Resources.GetString("R51717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51718() As String
        Get
            Return Resources.GetString("R51718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51719() As String
        Get
            Return Resources.GetString("R51719", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51720() As String
        Get
            Return Resources.GetString("R51720", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51721() As String
        Get
            Return Resources.GetString("R51721", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51722() As String
        Get
            Return Resources.GetString("R51722", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51723() As String
        Get
            Return Resources.GetString("R51723", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51724() As String
        Get
            Return Resources.GetString("R51724", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51725() As String
        Get
            Return Resources.GetString("R51725", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51726() As String
        Get
            Return Resources.GetString("R51726", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51727() As String
        Get
            Return Resources.GetString("R51727", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51728() As String
        Get
            Return Resources.GetString("R51728", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51729() As String
        Get
            Return Resources.GetString("R51729", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51730() As String
        Get
            Return Resources.GetString("R51730", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51731() As String
        Get
            Return Resources.GetString("R51731", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51732() As String
        Get
            Return Resources.GetString("R51732", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51733() As String
        Get
            Return Resources.GetString("R51733", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51734() As String
        Get
            Return Resources.GetString("R51734", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51735() As String
        Get
            Return Resources.GetString("R51735", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51736() As String
        Get
            Return Resources.GetString("R51736", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51737() As String
        Get
            Return Resources.GetString("R51737", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51738() As String
        Get
            Return Resources.GetString("R51738", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51739() As String
        Get
            Return Resources.GetString("R51739", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51740() As String
        Get
            Return Resources.GetString("R51740", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51741() As String
        Get
            Return Resources.GetString("R51741", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51742() As String
        Get
            Return Resources.GetString("R51742", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51743() As String
        Get
            Return Resources.GetString("R51743", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51744() As String
        Get
            Return Resources.GetString("R51744", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51745() As String
        Get
            Return Resources.GetString("R51745", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51746() As String
        Get
            Return Resources.GetString("R51746", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51747() As String
        Get
            Return Resources.GetString("R51747", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51748() As String
        Get
            Return Resources.GetString("R51748", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51749() As String
        Get
            Return Resources.GetString("R51749", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51750() As String
        Get
            Return Resources.GetString("R51750", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51751() As String
        Get
            Return Resources.GetString("R51751", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51752() As String
        Get
            Return Resources.GetString("R51752", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51753() As String
        Get
            Return Resources.GetString("R51753", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51754() As String
        Get
            Return Resources.GetString("R51754", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51755() As String
        Get
            Return Resources.GetString("R51755", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51756() As String
        Get
            Return Resources.GetString("R51756", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51757() As String
        Get
            Return Resources.GetString("R51757", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51758() As String
        Get
            Return Resources.GetString("R51758", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51759() As String
        Get
            Return Resources.GetString("R51759", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51760() As String
        Get
            Return Resources.GetString("R51760", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51761() As String
        Get
            Return Resources.GetString("R51761", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51762() As String
        Get
            Return Resources.GetString("R51762", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51763() As String
        Get
            Return Resources.GetString("R51763", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51764() As String
        Get
            Return Resources.GetString("R51764", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51765() As String
        Get
            Return Resources.GetString("R51765", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51766() As String
        Get
            Return Resources.GetString("R51766", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51767() As String
        Get
            Return Resources.GetString("R51767", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51768() As String
        Get
            Return Resources.GetString("R51768", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51769() As String
        Get
            Return Resources.GetString("R51769", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51770() As String
        Get
            Return Resources.GetString("R51770", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51771() As String
        Get
            Return Resources.GetString("R51771", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51772() As String
        Get
            Return Resources.GetString("R51772", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51773() As String
        Get
            Return Resources.GetString("R51773", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51774() As String
        Get
            Return Resources.GetString("R51774", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51775() As String
        Get
            Return Resources.GetString("R51775", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51776() As String
        Get
            Return Resources.GetString("R51776", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51777() As String
        Get
            Return Resources.GetString("R51777", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51778() As String
        Get
            Return Resources.GetString("R51778", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51779() As String
        Get
            Return Resources.GetString("R51779", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51780() As String
        Get
            Return Resources.GetString("R51780", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51781() As String
        Get
            Return Resources.GetString("R51781", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51782() As String
        Get
            Return Resources.GetString("R51782", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51783() As String
        Get
            Return Resources.GetString("R51783", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51784() As String
        Get
            Return Resources.GetString("R51784", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51785() As String
        Get
            Return Resources.GetString("R51785", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51786() As String
        Get
            Return Resources.GetString("R51786", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51787() As String
        Get
            Return Resources.GetString("R51787", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51788() As String
        Get
            Return Resources.GetString("R51788", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51789() As String
        Get
            Return Resources.GetString("R51789", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51790() As String
        Get
            Return Resources.GetString("R51790", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51791() As String
        Get
            Return Resources.GetString("R51791", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51792() As String
        Get
            Return Resources.GetString("R51792", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51793() As String
        Get
            Return Resources.GetString("R51793", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51794() As String
        Get
            Return Resources.GetString("R51794", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51795() As String
        Get
            Return Resources.GetString("R51795", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51796() As String
        Get
            Return Resources.GetString("R51796", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51797() As String
        Get
            Return Resources.GetString("R51797", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51798() As String
        Get
            Return Resources.GetString("R51798", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' As with the earlier blocks, the digits in the name and in the key literal must stay equal.
    ''' For example, LocalizedText51800 must keep passing R51800, or callers of that name get text
    ''' stored under another key.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText51800() As String
        Get
            Return Resources.GetString("R51800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51801() As String
        Get
            Return Resources.GetString("R51801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51802() As String
        Get
            Return Resources.GetString("R51802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51803() As String
        Get
            Return Resources.GetString("R51803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51804() As String
        Get
            Return Resources.GetString("R51804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51805() As String
        Get
            Return Resources.GetString("R51805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51806() As String
        Get
            Return Resources.GetString("R51806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51807() As String
        Get
            Return Resources.GetString("R51807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51808() As String
        Get
            Return Resources.GetString("R51808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51809() As String
        Get
            Return Resources.GetString("R51809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51810() As String
        Get
            Return Resources.GetString("R51810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51811() As String
        Get
            Return Resources.GetString("R51811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51812() As String
        Get
            Return Resources.GetString("R51812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51813() As String
        Get
            Return Resources.GetString("R51813", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51814() As String
        Get
            Return Resources.GetString("R51814", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51815() As String
        Get
            Return Resources.GetString("R51815", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51816() As String
        Get
            Return Resources.GetString("R51816", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51817() As String
        Get
            Return Resources.GetString("R51817", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51818() As String
        Get
            Return Resources.GetString("R51818", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51819() As String
        Get
            Return Resources.GetString("R51819", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51820() As String
        Get
            Return Resources.GetString("R51820", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51821() As String
        Get
            Return Resources.GetString("R51821", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51822() As String
        Get
            Return Resources.GetString("R51822", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51823() As String
        Get
            Return Resources.GetString("R51823", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51824() As String
        Get
            Return Resources.GetString("R51824", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51825() As String
        Get
            Return Resources.GetString("R51825", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51826() As String
        Get
            Return Resources.GetString("R51826", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51827() As String
        Get
            Return Resources.GetString("R51827", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51828() As String
        Get
            Return Resources.GetString("R51828", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51829() As String
        Get
            Return Resources.GetString("R51829", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51830() As String
        Get
            Return Resources.GetString("R51830", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51831() As String
        Get
            Return Resources.GetString("R51831", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51832() As String
        Get
            Return Resources.GetString("R51832", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51833() As String
        Get
            Return Resources.GetString("R51833", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51834() As String
        Get
            Return Resources.GetString("R51834", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51835() As String
        Get
            Return Resources.GetString("R51835", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51836() As String
        Get
            Return Resources.GetString("R51836", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51837() As String
        Get
            Return Resources.GetString("R51837", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51838() As String
        Get
            Return Resources.GetString("R51838", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51839() As String
        Get
            Return Resources.GetString("R51839", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51840() As String
        Get
            Return Resources.GetString("R51840", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51841() As String
        Get
            Return Resources.GetString("R51841", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51842() As String
        Get
            Return Resources.GetString("R51842", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51843() As String
        Get
            Return Resources.GetString("R51843", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51844() As String
        Get
            Return Resources.GetString("R51844", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51899() As String
        Get
            Return Resources.GetString("R51899", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51900() As String
        Get
            Return Resources.GetString("R51900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51902() As String
        Get
            Return Resources.GetString("R51902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51903() As String
        Get
            Return Resources.GetString("R51903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51904() As String
        Get
            Return Resources.GetString("R51904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51905() As String
        Get
            Return Resources.GetString("R51905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51906() As String
        Get
            Return Resources.GetString("R51906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51907() As String
        Get
            Return Resources.GetString("R51907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51908() As String
        Get
            Return Resources.GetString("R51908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51909() As String
        Get
            Return Resources.GetString("R51909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51910() As String
        Get
            Return Resources.GetString("R51910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51911() As String
        Get
            Return Resources.GetString("R51911", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' LocalizedText52 reads key R52, which has two digits instead of five. It sits between R51911
    ''' and R52000 because keys are compared character by character. R51911 and R52 share R5, then 1
    ''' is less than 2, so R51911 comes first. R52 is a prefix of R52000, so the shorter key sorts
    ''' before the longer one.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText52() As String
        Get
            Return Resources.GetString("R52", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R52000 follows R52 under the same text ordering. Its lookup behaves exactly like the
    ''' five-digit keys before it: one GetString call with the shared culture, with no caching in
    ''' between.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText52000() As String
        Get
            Return Resources.GetString("R52000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52002() As String
        Get
            Return Resources.GetString("R52002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52003() As String
        Get
            Return Resources.GetString("R52003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52004() As String
        Get
            Return Resources.GetString("R52004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52005() As String
        Get
            Return Resources.GetString("R52005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52006() As String
        Get
            Return Resources.GetString("R52006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52007() As String
        Get
            Return Resources.GetString("R52007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52008() As String
        Get
            Return Resources.GetString("R52008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52009() As String
        Get
            Return Resources.GetString("R52009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52010() As String
        Get
            Return Resources.GetString("R52010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52011() As String
        Get
            Return Resources.GetString("R52011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52012() As String
        Get
            Return Resources.GetString("R52012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52013() As String
        Get
            Return Resources.GetString("R52013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52101() As String
        Get
            Return Resources.GetString("R52101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52102() As String
        Get
            Return Resources.GetString("R52102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52103() As String
        Get
            Return Resources.GetString("R52103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52104() As String
        Get
            Return Resources.GetString("R52104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52105() As String
        Get
            Return Resources.GetString("R52105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52201() As String
        Get
            Return Resources.GetString("R52201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52202() As String
        Get
            Return Resources.GetString("R52202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52203() As String
        Get
            Return Resources.GetString("R52203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52204() As String
        Get
            Return Resources.GetString("R52204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52205() As String
        Get
            Return Resources.GetString("R52205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52206() As String
        Get
            Return Resources.GetString("R52206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52207() As String
        Get
            Return Resources.GetString("R52207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52208() As String
        Get
            Return Resources.GetString("R52208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52209() As String
        Get
            Return Resources.GetString("R52209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52210() As String
        Get
            Return Resources.GetString("R52210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52211() As String
        Get
            Return Resources.GetString("R52211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52212() As String
        Get
            Return Resources.GetString("R52212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52213() As String
        Get
            Return Resources.GetString("R52213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52214() As String
        Get
            Return Resources.GetString("R52214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52215() As String
        Get
            Return Resources.GetString("R52215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52216() As String
        Get
            Return Resources.GetString("R52216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52217() As String
        Get
            Return Resources.GetString("R52217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52218() As String
        Get
            Return Resources.GetString("R52218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52219() As String
        Get
            Return Resources.GetString("R52219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52220() As String
        Get
            Return Resources.GetString("R52220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52221() As String
        Get
            Return Resources.GetString("R52221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52222() As String
        Get
            Return Resources.GetString("R52222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52223() As String
        Get
            Return Resources.GetString("R52223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52224() As String
        Get
            Return Resources.GetString("R52224", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52225() As String
        Get
            Return Resources.GetString("R52225", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52226() As String
        Get
            Return Resources.GetString("R52226", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52227() As String
        Get
            Return Resources.GetString("R52227", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52228() As String
        Get
            Return Resources.GetString("R52228", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52229() As String
        Get
            Return Resources.GetString("R52229", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52230() As String
        Get
            Return Resources.GetString("R52230", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52231() As String
        Get
            Return Resources.GetString("R52231", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A getter returning the same string on repeated reads depends only on Resources and
    ''' _resourceCulture staying the same between the calls. Nothing in this property pins the
    ''' result.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText52301() As String
        Get
            Return Resources.GetString("R52301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52302() As String
        Get
            Return Resources.GetString("R52302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52303() As String
        Get
            Return Resources.GetString("R52303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52304() As String
        Get
            Return Resources.GetString("R52304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52305() As String
        Get
            Return Resources.GetString("R52305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52306() As String
        Get
            Return Resources.GetString("R52306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52307() As String
        Get
            Return Resources.GetString("R52307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52308() As String
        Get
            Return Resources.GetString("R52308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52309() As String
        Get
            Return Resources.GetString("R52309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52310() As String
        Get
            Return Resources.GetString("R52310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52311() As String
        Get
            Return Resources.GetString("R52311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52312() As String
        Get
            Return Resources.GetString("R52312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52313() As String
        Get
            Return Resources.GetString("R52313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52314() As String
        Get
            Return Resources.GetString("R52314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52315() As String
        Get
            Return Resources.GetString("R52315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52316() As String
        Get
            Return Resources.GetString("R52316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52317() As String
        Get
            Return Resources.GetString("R52317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52318() As String
        Get
            Return Resources.GetString("R52318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52319() As String
        Get
            Return Resources.GetString("R52319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52320() As String
        Get
            Return Resources.GetString("R52320", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52321() As String
        Get
            Return Resources.GetString("R52321", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52322() As String
        Get
            Return Resources.GetString("R52322", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52323() As String
        Get
            Return Resources.GetString("R52323", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52324() As String
        Get
            Return Resources.GetString("R52324", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52325() As String
        Get
            Return Resources.GetString("R52325", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52400() As String
        Get
            Return Resources.GetString("R52400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52401() As String
        Get
            Return Resources.GetString("R52401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52402() As String
        Get
            Return Resources.GetString("R52402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52403() As String
        Get
            Return Resources.GetString("R52403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52404() As String
        Get
            Return Resources.GetString("R52404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52405() As String
        Get
            Return Resources.GetString("R52405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52406() As String
        Get
            Return Resources.GetString("R52406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52407() As String
        Get
            Return Resources.GetString("R52407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52408() As String
        Get
            Return Resources.GetString("R52408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52409() As String
        Get
            Return Resources.GetString("R52409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52410() As String
        Get
            Return Resources.GetString("R52410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52411() As String
        Get
            Return Resources.GetString("R52411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52412() As String
        Get
            Return Resources.GetString("R52412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52413() As String
        Get
            Return Resources.GetString("R52413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52414() As String
        Get
            Return Resources.GetString("R52414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52415() As String
        Get
            Return Resources.GetString("R52415", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52416() As String
        Get
            Return Resources.GetString("R52416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52417() As String
        Get
            Return Resources.GetString("R52417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52418() As String
        Get
            Return Resources.GetString("R52418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52419() As String
        Get
            Return Resources.GetString("R52419", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52420() As String
        Get
            Return Resources.GetString("R52420", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52421() As String
        Get
            Return Resources.GetString("R52421", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52422() As String
        Get
            Return Resources.GetString("R52422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52423() As String
        Get
            Return Resources.GetString("R52423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52424() As String
        Get
            Return Resources.GetString("R52424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52425() As String
        Get
            Return Resources.GetString("R52425", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52426() As String
        Get
            Return Resources.GetString("R52426", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52427() As String
        Get
            Return Resources.GetString("R52427", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52428() As String
        Get
            Return Resources.GetString("R52428", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52429() As String
        Get
            Return Resources.GetString("R52429", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52430() As String
        Get
            Return Resources.GetString("R52430", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52431() As String
        Get
            Return Resources.GetString("R52431", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52432() As String
        Get
            Return Resources.GetString("R52432", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52433() As String
        Get
            Return Resources.GetString("R52433", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52434() As String
        Get
            Return Resources.GetString("R52434", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52435() As String
        Get
            Return Resources.GetString("R52435", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52436() As String
        Get
            Return Resources.GetString("R52436", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52437() As String
        Get
            Return Resources.GetString("R52437", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52438() As String
        Get
            Return Resources.GetString("R52438", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52439() As String
        Get
            Return Resources.GetString("R52439", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52440() As String
        Get
            Return Resources.GetString("R52440", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52441() As String
        Get
            Return Resources.GetString("R52441", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52442() As String
        Get
            Return Resources.GetString("R52442", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52443() As String
        Get
            Return Resources.GetString("R52443", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52444() As String
        Get
            Return Resources.GetString("R52444", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52445() As String
        Get
            Return Resources.GetString("R52445", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52446() As String
        Get
            Return Resources.GetString("R52446", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52447() As String
        Get
            Return Resources.GetString("R52447", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52448() As String
        Get
            Return Resources.GetString("R52448", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52449() As String
        Get
            Return Resources.GetString("R52449", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52450() As String
        Get
            Return Resources.GetString("R52450", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52451() As String
        Get
            Return Resources.GetString("R52451", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52452() As String
        Get
            Return Resources.GetString("R52452", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52453() As String
        Get
            Return Resources.GetString("R52453", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52454() As String
        Get
            Return Resources.GetString("R52454", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52455() As String
        Get
            Return Resources.GetString("R52455", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52456() As String
        Get
            Return Resources.GetString("R52456", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52457() As String
        Get
            Return Resources.GetString("R52457", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52458() As String
        Get
            Return Resources.GetString("R52458", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52459() As String
        Get
            Return Resources.GetString("R52459", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52460() As String
        Get
            Return Resources.GetString("R52460", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52461() As String
        Get
            Return Resources.GetString("R52461", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52462() As String
        Get
            Return Resources.GetString("R52462", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52463() As String
        Get
            Return Resources.GetString("R52463", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52464() As String
        Get
            Return Resources.GetString("R52464", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52465() As String
        Get
            Return Resources.GetString("R52465", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52466() As String
        Get
            Return Resources.GetString("R52466", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52467() As String
        Get
            Return Resources.GetString("R52467", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52468() As String
        Get
            Return Resources.GetString("R52468", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52469() As String
        Get
            Return Resources.GetString("R52469", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52470() As String
        Get
            Return Resources.GetString("R52470", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52471() As String
        Get
            Return Resources.GetString("R52471", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52472() As String
        Get
            Return Resources.GetString("R52472", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52473() As String
        Get
            Return Resources.GetString("R52473", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52500() As String
        Get
            Return Resources.GetString("R52500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52501() As String
        Get
            Return Resources.GetString("R52501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52502() As String
        Get
            Return Resources.GetString("R52502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52503() As String
        Get
            Return Resources.GetString("R52503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52504() As String
        Get
            Return Resources.GetString("R52504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52505() As String
        Get
            Return Resources.GetString("R52505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52506() As String
        Get
            Return Resources.GetString("R52506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52507() As String
        Get
            Return Resources.GetString("R52507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52508() As String
        Get
            Return Resources.GetString("R52508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52509() As String
        Get
            Return Resources.GetString("R52509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52510() As String
        Get
            Return Resources.GetString("R52510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52511() As String
        Get
            Return Resources.GetString("R52511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52512() As String
        Get
            Return Resources.GetString("R52512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52513() As String
        Get
            Return Resources.GetString("R52513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52514() As String
        Get
            Return Resources.GetString("R52514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52515() As String
        Get
            Return Resources.GetString("R52515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52516() As String
        Get
            Return Resources.GetString("R52516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52517() As String
        Get
            Return Resources.GetString("R52517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52518() As String
        Get
            Return Resources.GetString("R52518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52519() As String
        Get
            Return Resources.GetString("R52519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52520() As String
        Get
            Return Resources.GetString("R52520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52900() As String
        Get
            Return Resources.GetString("R52900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52901() As String
        Get
            Return Resources.GetString("R52901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52902() As String
        Get
            Return Resources.GetString("R52902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52903() As String
        Get
            Return Resources.GetString("R52903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52904() As String
        Get
            Return Resources.GetString("R52904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52905() As String
        Get
            Return Resources.GetString("R52905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52906() As String
        Get
            Return Resources.GetString("R52906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52907() As String
        Get
            Return Resources.GetString("R52907", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Adding a key means adding one more block shaped like this one. Keep the R literal and the
    ''' digits in the name equal, and place the block by text order among the keys, as R52908
    ''' follows R52907 here.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText52908() As String
        Get
            Return Resources.GetString("R52908", _resourceCulture)
        End Get
    End Property
End Class
