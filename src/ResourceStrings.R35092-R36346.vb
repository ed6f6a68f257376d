Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Each ResourceTextNNNNN member is a Shared, read-only accessor that does one keyed lookup and
    ''' returns the string it finds. Callers read it as ResourceStrings.ResourceText35092 without
    ''' creating an instance. Friend access limits use to code in the same assembly. The only link
    ''' between a property and its entry is that the digits in the property name match the digits in
    ''' the key literal, so both must be edited together. This first run covers 35092 through 35104
    ''' without gaps.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35092() As String
        Get
            ' The lookup passes _resourceCulture on every read and keeps no copy of the result.
            ' The text therefore follows whatever that culture value is when the getter runs, and
            ' reading the same property before and after a culture change can give different text
            ' if the resources hold a variant for each. The key is a plain string literal, so the
            ' compiler cannot catch a mistyped or stale key. A mismatch only shows up when this
            ' getter actually runs.
            Return Resources.GetString("R35092", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The property has a Get block only, so any attempt to assign to ResourceText35093 is a
    ''' compile error. What it returns can change only through the stored resource for "R35093" or
    ''' through the culture passed to the lookup.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35093() As String
        Get
            Return Resources.GetString("R35093", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35094() As String
        Get
            Return Resources.GetString("R35094", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35095() As String
        Get
            Return Resources.GetString("R35095", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35096() As String
        Get
            Return Resources.GetString("R35096", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35097() As String
        Get
            Return Resources.GetString("R35097", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35098() As String
        Get
            Return Resources.GetString("R35098", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35099() As String
        Get
            Return Resources.GetString("R35099", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35100() As String
        Get
            Return Resources.GetString("R35100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35101() As String
        Get
            Return Resources.GetString("R35101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35102() As String
        Get
            Return Resources.GetString("R35102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35103() As String
        Get
            Return Resources.GetString("R35103", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText35104 ends the first run. None of the properties here reads a key from 35105
    ''' through 35199, so code that needs a value in that range has no accessor to call.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35104() As String
        Get
            Return Resources.GetString("R35104", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Numbering restarts at 35200 and runs without gaps to 35215. Each getter follows the same
    ''' pattern as ResourceText35092: the "R" prefix plus the digits from the property name, looked
    ''' up with _resourceCulture.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35200() As String
        Get
            Return Resources.GetString("R35200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35201() As String
        Get
            Return Resources.GetString("R35201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35202() As String
        Get
            Return Resources.GetString("R35202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35203() As String
        Get
            Return Resources.GetString("R35203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35204() As String
        Get
            Return Resources.GetString("R35204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35205() As String
        Get
            Return Resources.GetString("R35205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35206() As String
        Get
            Return Resources.GetString("R35206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35207() As String
        Get
            Return Resources.GetString("R35207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35208() As String
        Get
            Return Resources.GetString("R35208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35209() As String
        Get
            Return Resources.GetString("R35209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35210() As String
        Get
            Return Resources.GetString("R35210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35211() As String
        Get
            Return Resources.GetString("R35211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35212() As String
        Get
            Return Resources.GetString("R35212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35213() As String
        Get
            Return Resources.GetString("R35213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35214() As String
        Get
            Return Resources.GetString("R35214", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText35215 is the last of the 352xx group. The next property jumps to 35300, so no
    ''' accessor here reads 35216 through 35299.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35215() As String
        Get
            Return Resources.GetString("R35215", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 353xx group runs from 35300 to 35317 without gaps. To add an entry, pick an unused
    ''' number and write it in both the property name and the key literal. A new property with the
    ''' right name but a key copied from a neighbour would compile and quietly return the
    ''' neighbour's text.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35300() As String
        Get
            Return Resources.GetString("R35300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35301() As String
        Get
            Return Resources.GetString("R35301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35302() As String
        Get
            Return Resources.GetString("R35302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35303() As String
        Get
            Return Resources.GetString("R35303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35304() As String
        Get
            Return Resources.GetString("R35304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35305() As String
        Get
            Return Resources.GetString("R35305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35306() As String
        Get
            Return Resources.GetString("R35306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35307() As String
        Get
            Return Resources.GetString("R35307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35308() As String
        Get
            Return Resources.GetString("R35308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35309() As String
        Get
            Return Resources.GetString("R35309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35310() As String
        Get
            Return Resources.GetString("R35310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35311() As String
        Get
            Return Resources.GetString("R35311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35312() As String
        Get
            Return Resources.GetString("R35312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35313() As String
        Get
            Return Resources.GetString("R35313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35314() As String
        Get
            Return Resources.GetString("R35314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35315() As String
        Get
            Return Resources.GetString("R35315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35316() As String
        Get
            Return Resources.GetString("R35316", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText35317 closes the 353xx group. After it the numbering jumps to 35700, so none of
    ''' the properties here reads 35318 through 35699.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35317() As String
        Get
            Return Resources.GetString("R35317", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This starts the 357xx block, 35700 through 35777, which is 78 consecutive properties.
    ''' Keeping them in ascending order makes a skipped or duplicated number easy to spot. Two
    ''' properties with the same name would fail to compile, but two different names pointing at the
    ''' same key literal would compile and return identical text.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35700() As String
        Get
            Return Resources.GetString("R35700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35701() As String
        Get
            Return Resources.GetString("R35701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35702() As String
        Get
            Return Resources.GetString("R35702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35703() As String
        Get
            Return Resources.GetString("R35703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35704() As String
        Get
            Return Resources.GetString("R35704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35705() As String
        Get
            Return Resources.GetString("R35705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35706() As String
        Get
            Return Resources.GetString("R35706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35707() As String
        Get
            Return Resources.GetString("R35707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35708() As String
        Get
            Return Resources.GetString("R35708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35709() As String
        Get
            Return Resources.GetString("R35709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35710() As String
        Get
            Return Resources.GetString("R35710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35711() As String
        Get
            Return Resources.GetString("R35711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35712() As String
        Get
            Return Resources.GetString("R35712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35713() As String
        Get
            Return Resources.GetString("R35713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35714() As String
        Get
            Return Resources.GetString("R35714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35715() As String
        Get
            Return Resources.GetString("R35715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35716() As String
        Get
            Return Resources.GetString("R35716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35717() As String
        Get
            Return Resources.GetString("R35717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35718() As String
        Get
            Return Resources.GetString("R35718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35719() As String
        Get
            Return Resources.GetString("R35719", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35720() As String
        Get
            Return Resources.GetString("R35720", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35721() As String
        Get
            Return Resources.GetString("R35721", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35722() As String
        Get
            Return Resources.GetString("R35722", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35723() As String
        Get
            Return Resources.GetString("R35723", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35724() As String
        Get
            Return Resources.GetString("R35724", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35725() As String
        Get
            Return Resources.GetString("R35725", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35726() As String
        Get
            Return Resources.GetString("R35726", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35727() As String
        Get
            Return Resources.GetString("R35727", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35728() As String
        Get
            Return Resources.GetString("R35728", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35729() As String
        Get
            Return Resources.GetString("R35729", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35730() As String
        Get
            Return Resources.GetString("R35730", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35731() As String
        Get
            Return Resources.GetString("R35731", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35732() As String
        Get
            Return Resources.GetString("R35732", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35733() As String
        Get
            Return Resources.GetString("R35733", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35734() As String
        Get
            Return Resources.GetString("R35734", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35735() As String
        Get
            Return Resources.GetString("R35735", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35736() As String
        Get
            Return Resources.GetString("R35736", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35737() As String
        Get
            Return Resources.GetString("R35737", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35738() As String
        Get
            Return Resources.GetString("R35738", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35739() As String
        Get
            Return Resources.GetString("R35739", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35740() As String
        Get
            Return Resources.GetString("R35740", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35741() As String
        Get
            Return Resources.GetString("R35741", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35742() As String
        Get
            Return Resources.GetString("R35742", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35743() As String
        Get
            Return Resources.GetString("R35743", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35744() As String
        Get
            Return Resources.GetString("R35744", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35745() As String
        Get
            Return Resources.GetString("R35745", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35746() As String
        Get
            Return Resources.GetString("R35746", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35747() As String
        Get
            Return Resources.GetString("R35747", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35748() As String
        Get
            Return Resources.GetString("R35748", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35749() As String
        Get
            Return Resources.GetString("R35749", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35750() As String
        Get
            Return Resources.GetString("R35750", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35751() As String
        Get
            Return Resources.GetString("R35751", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35752() As String
        Get
            Return Resources.GetString("R35752", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35753() As String
        Get
            Return Resources.GetString("R35753", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35754() As String
        Get
            Return Resources.GetString("R35754", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35755() As String
        Get
            Return Resources.GetString("R35755", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35756() As String
        Get
            Return Resources.GetString("R35756", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35757() As String
        Get
            Return Resources.GetString("R35757", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35758() As String
        Get
            Return Resources.GetString("R35758", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35759() As String
        Get
            Return Resources.GetString("R35759", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35760() As String
        Get
            Return Resources.GetString("R35760", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35761() As String
        Get
            Return Resources.GetString("R35761", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35762() As String
        Get
            Return Resources.GetString("R35762", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35763() As String
        Get
            Return Resources.GetString("R35763", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35764() As String
        Get
            Return Resources.GetString("R35764", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35765() As String
        Get
            Return Resources.GetString("R35765", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35766() As String
        Get
            Return Resources.GetString("R35766", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35767() As String
        Get
            Return Resources.GetString("R35767", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35768() As String
        Get
            Return Resources.GetString("R35768", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35769() As String
        Get
            Return Resources.GetString("R35769", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35770() As String
        Get
            Return Resources.GetString("R35770", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35771() As String
        Get
            Return Resources.GetString("R35771", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35772() As String
        Get
            Return Resources.GetString("R35772", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35773() As String
        Get
            Return Resources.GetString("R35773", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35774() As String
        Get
            Return Resources.GetString("R35774", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35775() As String
        Get
            Return Resources.GetString("R35775", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35776() As String
        Get
            Return Resources.GetString("R35776", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText35777 is the last of the 357xx block. The next property starts at 35900, leaving
    ''' 35778 through 35899 without an accessor here.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35777() As String
        Get
            Return Resources.GetString("R35777", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 359xx block starts here and covers every value from 35900 to 35999, 100 properties in
    ''' all, each built the same way. Because every getter repeats the lookup with no caching,
    ''' reading one of these in a tight loop performs that many separate lookups.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35900() As String
        Get
            Return Resources.GetString("R35900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35901() As String
        Get
            Return Resources.GetString("R35901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35902() As String
        Get
            Return Resources.GetString("R35902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35903() As String
        Get
            Return Resources.GetString("R35903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35904() As String
        Get
            Return Resources.GetString("R35904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35905() As String
        Get
            Return Resources.GetString("R35905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35906() As String
        Get
            Return Resources.GetString("R35906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35907() As String
        Get
            Return Resources.GetString("R35907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35908() As String
        Get
            Return Resources.GetString("R35908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35909() As String
        Get
            Return Resources.GetString("R35909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35910() As String
        Get
            Return Resources.GetString("R35910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35911() As String
        Get
            Return Resources.GetString("R35911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35912() As String
        Get
            Return Resources.GetString("R35912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35913() As String
        Get
            Return Resources.GetString("R35913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35914() As String
        Get
            Return Resources.GetString("R35914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35915() As String
        Get
            Return Resources.GetString("R35915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35916() As String
        Get
            Return Resources.GetString("R35916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35917() As String
        Get
            Return Resources.GetString("R35917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35918() As String
        Get
            Return Resources.GetString("R35918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35919() As String
        Get
            Return Resources.GetString("R35919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35920() As String
        Get
            Return Resources.GetString("R35920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35921() As String
        Get
            Return Resources.GetString("R35921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35922() As String
        Get
            Return Resources.GetString("R35922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35923() As String
        Get
            Return Resources.GetString("R35923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35924() As String
        Get
            Return Resources.GetString("R35924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35925() As String
        Get
            Return Resources.GetString("R35925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35926() As String
        Get
            Return Resources.GetString("R35926", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35927() As String
        Get
            Return Resources.GetString("R35927", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35928() As String
        Get
            Return Resources.GetString("R35928", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35929() As String
        Get
            Return Resources.GetString("R35929", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35930() As String
        Get
            Return Resources.GetString("R35930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35931() As String
        Get
            Return Resources.GetString("R35931", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35932() As String
        Get
            Return Resources.GetString("R35932", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35933() As String
        Get
            Return Resources.GetString("R35933", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35934() As String
        Get
            Return Resources.GetString("R35934", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35935() As String
        Get
            Return Resources.GetString("R35935", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35936() As String
        Get
            Return Resources.GetString("R35936", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35937() As String
        Get
            Return Resources.GetString("R35937", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35938() As String
        Get
            Return Resources.GetString("R35938", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35939() As String
        Get
            Return Resources.GetString("R35939", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35940() As String
        Get
            Return Resources.GetString("R35940", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35941() As String
        Get
            Return Resources.GetString("R35941", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35942() As String
        Get
            Return Resources.GetString("R35942", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35943() As String
        Get
            Return Resources.GetString("R35943", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35944() As String
        Get
            Return Resources.GetString("R35944", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35945() As String
        Get
            Return Resources.GetString("R35945", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35946() As String
        Get
            Return Resources.GetString("R35946", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35947() As String
        Get
            Return Resources.GetString("R35947", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35948() As String
        Get
            Return Resources.GetString("R35948", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35949() As String
        Get
            Return Resources.GetString("R35949", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35950() As String
        Get
            Return Resources.GetString("R35950", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35951() As String
        Get
            Return Resources.GetString("R35951", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35952() As String
        Get
            Return Resources.GetString("R35952", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35953() As String
        Get
            Return Resources.GetString("R35953", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35954() As String
        Get
            Return Resources.GetString("R35954", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35955() As String
        Get
            Return Resources.GetString("R35955", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35956() As String
        Get
            Return Resources.GetString("R35956", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35957() As String
        Get
            Return Resources.GetString("R35957", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35958() As String
        Get
            Return Resources.GetString("R35958", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35959() As String
        Get
            Return Resources.GetString("R35959", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35960() As String
        Get
            Return Resources.GetString("R35960", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35961() As String
        Get
            Return Resources.GetString("R35961", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35962() As String
        Get
            Return Resources.GetString("R35962", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35963() As String
        Get
            Return Resources.GetString("R35963", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35964() As String
        Get
            Return Resources.GetString("R35964", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35965() As String
        Get
            Return Resources.GetString("R35965", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35966() As String
        Get
            Return Resources.GetString("R35966", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35967() As String
        Get
            Return Resources.GetString("R35967", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35968() As String
        Get
            Return Resources.GetString("R35968", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35969() As String
        Get
            Return Resources.GetString("R35969", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35970() As String
        Get
            Return Resources.GetString("R35970", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35971() As String
        Get
            Return Resources.GetString("R35971", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35972() As String
        Get
            Return Resources.GetString("R35972", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35973() As String
        Get
            Return Resources.GetString("R35973", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35974() As String
        Get
            Return Resources.GetString("R35974", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35975() As String
        Get
            Return Resources.GetString("R35975", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35976() As String
        Get
            Return Resources.GetString("R35976", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35977() As String
        Get
            Return Resources.GetString("R35977", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35978() As String
        Get
            Return Resources.GetString("R35978", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35979() As String
        Get
            Return Resources.GetString("R35979", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35980() As String
        Get
            Return Resources.GetString("R35980", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35981() As String
        Get
            Return Resources.GetString("R35981", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35982() As String
        Get
            Return Resources.GetString("R35982", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35983() As String
        Get
            Return Resources.GetString("R35983", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35984() As String
        Get
            Return Resources.GetString("R35984", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35985() As String
        Get
            Return Resources.GetString("R35985", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35986() As String
        Get
            Return Resources.GetString("R35986", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35987() As String
        Get
            Return Resources.GetString("R35987", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35988() As String
        Get
            Return Resources.GetString("R35988", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35989() As String
        Get
            Return Resources.GetString("R35989", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35990() As String
        Get
            Return Resources.GetString("R35990", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35991() As String
        Get
            Return Resources.GetString("R35991", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35992() As String
        Get
            Return Resources.GetString("R35992", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35993() As String
        Get
            Return Resources.GetString("R35993", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35994() As String
        Get
            Return Resources.GetString("R35994", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35995() As String
        Get
            Return Resources.GetString("R35995", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35996() As String
        Get
            Return Resources.GetString("R35996", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35997() As String
        Get
            Return Resources.GetString("R35997", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText35998() As String
        Get
            Return Resources.GetString("R35998", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText35999 is the highest five-digit number beginning with 359. What follows does not
    ''' continue numerically but in text order, as the next entries show.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText35999() As String
        Get
            Return Resources.GetString("R35999", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText36 breaks the five-digit pattern; its key is only "R36". It sits after 35999 and
    ''' before 3601 because the names are ordered by comparing digits as characters, not as numbers.
    ''' "35999" sorts before "36" since 5 comes before 6, and "36" is a prefix of every name after
    ''' it, so it sorts first among them.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36() As String
        Get
            Return Resources.GetString("R36", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Four-digit keys 3601 through 3609 follow. The lookup is by the whole key string, so "R3601"
    ''' and "R36010" would be separate entries even though one is a prefix of the other. The same
    ''' text ordering puts all of these ahead of 36100.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText3601() As String
        Get
            Return Resources.GetString("R3601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText3602() As String
        Get
            Return Resources.GetString("R3602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText3603() As String
        Get
            Return Resources.GetString("R3603", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText36031 has five digits but sits between 3603 and 3604. Compared as text, "3603"
    ''' is a prefix of "36031", and "36031" comes before "3604" because its fourth character, 3, is
    ''' lower than 4. Its key is "R36031", unrelated to "R3603" apart from the shared characters.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36031() As String
        Get
            Return Resources.GetString("R36031", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText3604() As String
        Get
            Return Resources.GetString("R3604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText3605() As String
        Get
            Return Resources.GetString("R3605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText3606() As String
        Get
            Return Resources.GetString("R3606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText3607() As String
        Get
            Return Resources.GetString("R3607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText3608() As String
        Get
            Return Resources.GetString("R3608", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText3609 ends the four-digit group. In text order "3609" comes before "36100"
    ''' because the third character, 0, is lower than 1.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText3609() As String
        Get
            Return Resources.GetString("R3609", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 361xx block starts at 36100. No property reads "R36101", so the next entry is 36102, and
    ''' from there the block runs without gaps to 36156.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36100() As String
        Get
            Return Resources.GetString("R36100", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText36102 follows directly after ResourceText36100. Code that builds a property name
    ''' from a number, or loops over this range expecting every value, must allow for the absent
    ''' 36101.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36102() As String
        Get
            Return Resources.GetString("R36102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36103() As String
        Get
            Return Resources.GetString("R36103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36104() As String
        Get
            Return Resources.GetString("R36104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36105() As String
        Get
            Return Resources.GetString("R36105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36106() As String
        Get
            Return Resources.GetString("R36106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36107() As String
        Get
            Return Resources.GetString("R36107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36108() As String
        Get
            Return Resources.GetString("R36108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36109() As String
        Get
            Return Resources.GetString("R36109", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36110() As String
        Get
            Return Resources.GetString("R36110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36111() As String
        Get
            Return Resources.GetString("R36111", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36112() As String
        Get
            Return Resources.GetString("R36112", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36113() As String
        Get
            Return Resources.GetString("R36113", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36114() As String
        Get
            Return Resources.GetString("R36114", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36115() As String
        Get
            Return Resources.GetString("R36115", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36116() As String
        Get
            Return Resources.GetString("R36116", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36117() As String
        Get
            Return Resources.GetString("R36117", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36118() As String
        Get
            Return Resources.GetString("R36118", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36119() As String
        Get
            Return Resources.GetString("R36119", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36120() As String
        Get
            Return Resources.GetString("R36120", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36121() As String
        Get
            Return Resources.GetString("R36121", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36122() As String
        Get
            Return Resources.GetString("R36122", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36123() As String
        Get
            Return Resources.GetString("R36123", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36124() As String
        Get
            Return Resources.GetString("R36124", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36125() As String
        Get
            Return Resources.GetString("R36125", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36126() As String
        Get
            Return Resources.GetString("R36126", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36127() As String
        Get
            Return Resources.GetString("R36127", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36128() As String
        Get
            Return Resources.GetString("R36128", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36129() As String
        Get
            Return Resources.GetString("R36129", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36130() As String
        Get
            Return Resources.GetString("R36130", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36131() As String
        Get
            Return Resources.GetString("R36131", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36132() As String
        Get
            Return Resources.GetString("R36132", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36133() As String
        Get
            Return Resources.GetString("R36133", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36134() As String
        Get
            Return Resources.GetString("R36134", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36135() As String
        Get
            Return Resources.GetString("R36135", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36136() As String
        Get
            Return Resources.GetString("R36136", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36137() As String
        Get
            Return Resources.GetString("R36137", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36138() As String
        Get
            Return Resources.GetString("R36138", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36139() As String
        Get
            Return Resources.GetString("R36139", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36140() As String
        Get
            Return Resources.GetString("R36140", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36141() As String
        Get
            Return Resources.GetString("R36141", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36142() As String
        Get
            Return Resources.GetString("R36142", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36143() As String
        Get
            Return Resources.GetString("R36143", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36144() As String
        Get
            Return Resources.GetString("R36144", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36145() As String
        Get
            Return Resources.GetString("R36145", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36146() As String
        Get
            Return Resources.GetString("R36146", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36147() As String
        Get
            Return Resources.GetString("R36147", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36148() As String
        Get
            Return Resources.GetString("R36148", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36149() As String
        Get
            Return Resources.GetString("R36149", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36150() As String
        Get
            Return Resources.GetString("R36150", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36151() As String
        Get
            Return Resources.GetString("R36151", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36152() As String
        Get
            Return Resources.GetString("R36152", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36153() As String
        Get
            Return Resources.GetString("R36153", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36154() As String
        Get
            Return Resources.GetString("R36154", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36155() As String
        Get
            Return Resources.GetString("R36155", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText36156 is the last of the 361xx block. The numbering then jumps to 36300, so no
    ''' accessor here reads 36157 through 36299.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36156() As String
        Get
            Return Resources.GetString("R36156", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The final block covers 36300 through 36346 without gaps, 47 properties that all follow the
    ''' same lookup pattern with _resourceCulture.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36300() As String
        Get
            Return Resources.GetString("R36300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36301() As String
        Get
            Return Resources.GetString("R36301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36302() As String
        Get
            Return Resources.GetString("R36302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36303() As String
        Get
            Return Resources.GetString("R36303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36304() As String
        Get
            Return Resources.GetString("R36304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36305() As String
        Get
            Return Resources.GetString("R36305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36306() As String
        Get
            Return Resources.GetString("R36306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36307() As String
        Get
            Return Resources.GetString("R36307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36308() As String
        Get
            Return Resources.GetString("R36308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36309() As String
        Get
            Return Resources.GetString("R36309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36310() As String
        Get
            Return Resources.GetString("R36310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36311() As String
        Get
            Return Resources.GetString("R36311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36312() As String
        Get
            Return Resources.GetString("R36312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36313() As String
        Get
            Return Resources.GetString("R36313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36314() As String
        Get
            Return Resources.GetString("R36314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36315() As String
        Get
            Return Resources.GetString("R36315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36316() As String
        Get
            Return Resources.GetString("R36316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36317() As String
        Get
            Return Resources.GetString("R36317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36318() As String
        Get
            Return Resources.GetString("R36318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36319() As String
        Get
            Return Resources.GetString("R36319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36320() As String
        Get
            Return Resources.GetString("R36320", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36321() As String
        Get
            Return Resources.GetString("R36321", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36322() As String
        Get
            Return Resources.GetString("R36322", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36323() As String
        Get
            Return Resources.GetString("R36323", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36324() As String
        Get
            Return Resources.GetString("R36324", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36325() As String
        Get
            Return Resources.GetString("R36325", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36326() As String
        Get
            Return Resources.GetString("R36326", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36327() As String
        Get
            Return Resources.GetString("R36327", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36328() As String
        Get
            Return Resources.GetString("R36328", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36329() As String
        Get
            Return Resources.GetString("R36329", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36330() As String
        Get
            Return Resources.GetString("R36330", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36331() As String
        Get
            Return Resources.GetString("R36331", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36332() As String
        Get
            Return Resources.GetString("R36332", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36333() As String
        Get
            Return Resources.GetString("R36333", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36334() As String
        Get
            Return Resources.GetString("R36334", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36335() As String
        Get
            Return Resources.GetString("R36335", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36336() As String
        Get
            Return Resources.GetString("R36336", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36337() As String
        Get
            Return Resources.GetString("R36337", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36338() As String
        Get
            Return Resources.GetString("R36338", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36339() As String
        Get
            Return Resources.GetString("R36339", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36340() As String
        Get
            Return Resources.GetString("R36340", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36341() As String
        Get
            Return Resources.GetString("R36341", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36342() As String
        Get
            Return Resources.GetString("R36342", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36343() As String
        Get
            Return Resources.GetString("R36343", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36344() As String
        Get
            Return Resources.GetString("R36344", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36345() As String
        Get
            Return Resources.GetString("R36345", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText36346 is the highest number here. A later entry placed below it keeps the text
    ''' ordering only if its digits compare greater than "36346" character by character. Its key
    ''' literal must still repeat the digits from its name.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36346() As String
        Get
            Return Resources.GetString("R36346", _resourceCulture)
        End Get
    End Property
End Class
