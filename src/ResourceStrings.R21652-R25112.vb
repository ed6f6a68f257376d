'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
Partial Friend Class ResourceStrings

    ''' <summary>
    ''' The getter does no caching, so each read runs a new lookup through Resources.GetString,
    ''' passing the literal key "R21652" and the shared _resourceCulture field. The property name
    ''' and the key carry the same number: Text21652 reads "R21652". A maintainer who adds a
    ''' property should keep that pairing, because the compiler never checks a key string.
    ''' </summary>
    Friend Shared ReadOnly Property Text21652() As String
        Get
            ' _resourceCulture is read when this line runs, not when the class loads. If that
            ' shared field changes between two reads, the two reads can return different text for
            ' the same key, and that holds for every property in this file.
            Return Resources.GetString("R21652", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21653() As String
        Get
            Return Resources.GetString("R21653", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21654() As String
        Get
            Return Resources.GetString("R21654", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The numbers jump from 21654 to 21661 here. The suffixes are not contiguous, so nothing in
    ''' the file guarantees that a neighbouring number has a property. Look up a key by its exact
    ''' text, not by counting positions.
    ''' </summary>
    Friend Shared ReadOnly Property Text21661() As String
        Get
            ' The key is a plain string literal. A typo such as "R2166" instead of "R21661" would
            ' still compile and would look up a different or absent entry, with no warning.
            Return Resources.GetString("R21661", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21662() As String
        Get
            Return Resources.GetString("R21662", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21663() As String
        Get
            Return Resources.GetString("R21663", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21664() As String
        Get
            Return Resources.GetString("R21664", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21665() As String
        Get
            Return Resources.GetString("R21665", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21666() As String
        Get
            Return Resources.GetString("R21666", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21667() As String
        Get
            Return Resources.GetString("R21667", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21668() As String
        Get
            Return Resources.GetString("R21668", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21669() As String
        Get
            Return Resources.GetString("R21669", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21670() As String
        Get
            Return Resources.GetString("R21670", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Another numbering jump, from 21670 to 21681. The property still reads the key whose digits
    ''' match its own name, "R21681".
    ''' </summary>
    Friend Shared ReadOnly Property Text21681() As String
        Get
            Return Resources.GetString("R21681", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21682() As String
        Get
            Return Resources.GetString("R21682", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21683() As String
        Get
            Return Resources.GetString("R21683", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21684() As String
        Get
            Return Resources.GetString("R21684", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21685() As String
        Get
            Return Resources.GetString("R21685", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21686() As String
        Get
            ' Like its neighbours, this getter passes the culture field through without changing
            ' it. Any culture fallback or missing-key behaviour therefore comes from
            ' Resources.GetString, not from this property.
            Return Resources.GetString("R21686", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21687() As String
        Get
            Return Resources.GetString("R21687", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21688() As String
        Get
            Return Resources.GetString("R21688", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21689() As String
        Get
            Return Resources.GetString("R21689", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21690() As String
        Get
            Return Resources.GetString("R21690", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The sequence resumes at 21695 after 21690, and it skips 21700 when it moves on to 21701.
    ''' </summary>
    Friend Shared ReadOnly Property Text21695() As String
        Get
            Return Resources.GetString("R21695", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21696() As String
        Get
            Return Resources.GetString("R21696", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21697() As String
        Get
            Return Resources.GetString("R21697", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21698() As String
        Get
            Return Resources.GetString("R21698", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21699() As String
        Get
            Return Resources.GetString("R21699", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The properties are Shared and ReadOnly. They are read through the class name, and callers
    ''' cannot assign a string through them. To change the text, edit the resource entry named by
    ''' the key, not this code.
    ''' </summary>
    Friend Shared ReadOnly Property Text21701() As String
        Get
            Return Resources.GetString("R21701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21702() As String
        Get
            Return Resources.GetString("R21702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21703() As String
        Get
            Return Resources.GetString("R21703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21704() As String
        Get
            Return Resources.GetString("R21704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21705() As String
        Get
            Return Resources.GetString("R21705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21706() As String
        Get
            Return Resources.GetString("R21706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21707() As String
        Get
            Return Resources.GetString("R21707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text21708() As String
        Get
            Return Resources.GetString("R21708", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text22 comes after Text21708 and before Text22054 because the properties are sorted by name
    ''' as strings, character by character, not by numeric value. "Text22" is a prefix of
    ''' "Text22054", so it sorts first. A maintainer inserting a new property should follow the same
    ''' ordering so that a key is easy to find.
    ''' </summary>
    Friend Shared ReadOnly Property Text22() As String
        Get
            ' The key here is the short literal "R22". It is a separate entry from "R22054",
            ' "R22200" and the others that share the prefix, because GetString matches the whole
            ' name.
            Return Resources.GetString("R22", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This is a lone key, "R22054", between Text22 and the run that starts at Text22200. Its
    ''' property follows the same read-on-demand pattern as the rest.
    ''' </summary>
    Friend Shared ReadOnly Property Text22054() As String
        Get
            Return Resources.GetString("R22054", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This starts a run of consecutive keys, "R22200" through "R22221". Each property in the run
    ''' differs only in the digits of its name and key literal.
    ''' </summary>
    Friend Shared ReadOnly Property Text22200() As String
        Get
            Return Resources.GetString("R22200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22201() As String
        Get
            Return Resources.GetString("R22201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22202() As String
        Get
            Return Resources.GetString("R22202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22203() As String
        Get
            Return Resources.GetString("R22203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22204() As String
        Get
            Return Resources.GetString("R22204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22205() As String
        Get
            Return Resources.GetString("R22205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22206() As String
        Get
            Return Resources.GetString("R22206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22207() As String
        Get
            Return Resources.GetString("R22207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22208() As String
        Get
            Return Resources.GetString("R22208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22209() As String
        Get
            Return Resources.GetString("R22209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22210() As String
        Get
            Return Resources.GetString("R22210", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text22211 reads "R22211". Copying a neighbour and changing only the name, not the literal,
    ''' would make two properties return the same text. Edit both together.
    ''' </summary>
    Friend Shared ReadOnly Property Text22211() As String
        Get
            Return Resources.GetString("R22211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22212() As String
        Get
            Return Resources.GetString("R22212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22213() As String
        Get
            Return Resources.GetString("R22213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22214() As String
        Get
            Return Resources.GetString("R22214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22215() As String
        Get
            Return Resources.GetString("R22215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22216() As String
        Get
            Return Resources.GetString("R22216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22217() As String
        Get
            Return Resources.GetString("R22217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22218() As String
        Get
            Return Resources.GetString("R22218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22219() As String
        Get
            Return Resources.GetString("R22219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22220() As String
        Get
            Return Resources.GetString("R22220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22221() As String
        Get
            Return Resources.GetString("R22221", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' After R22221 the keys jump to a new run, "R22901" through "R22932". Text22901 is the first
    ''' property of that run.
    ''' </summary>
    Friend Shared ReadOnly Property Text22901() As String
        Get
            Return Resources.GetString("R22901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22902() As String
        Get
            Return Resources.GetString("R22902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22903() As String
        Get
            Return Resources.GetString("R22903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22904() As String
        Get
            Return Resources.GetString("R22904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22905() As String
        Get
            Return Resources.GetString("R22905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22906() As String
        Get
            Return Resources.GetString("R22906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22907() As String
        Get
            Return Resources.GetString("R22907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22908() As String
        Get
            Return Resources.GetString("R22908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22909() As String
        Get
            Return Resources.GetString("R22909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22910() As String
        Get
            Return Resources.GetString("R22910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22911() As String
        Get
            Return Resources.GetString("R22911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22912() As String
        Get
            Return Resources.GetString("R22912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22913() As String
        Get
            Return Resources.GetString("R22913", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' No value is stored between calls. Two reads of Text22914 in a row make two separate
    ''' GetString calls with the same key and culture.
    ''' </summary>
    Friend Shared ReadOnly Property Text22914() As String
        Get
            Return Resources.GetString("R22914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22915() As String
        Get
            Return Resources.GetString("R22915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22916() As String
        Get
            Return Resources.GetString("R22916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22917() As String
        Get
            Return Resources.GetString("R22917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22918() As String
        Get
            Return Resources.GetString("R22918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22919() As String
        Get
            Return Resources.GetString("R22919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22920() As String
        Get
            Return Resources.GetString("R22920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22921() As String
        Get
            Return Resources.GetString("R22921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22922() As String
        Get
            Return Resources.GetString("R22922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22923() As String
        Get
            Return Resources.GetString("R22923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22924() As String
        Get
            Return Resources.GetString("R22924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22925() As String
        Get
            Return Resources.GetString("R22925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22926() As String
        Get
            Return Resources.GetString("R22926", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22927() As String
        Get
            Return Resources.GetString("R22927", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22928() As String
        Get
            Return Resources.GetString("R22928", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22929() As String
        Get
            Return Resources.GetString("R22929", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22930() As String
        Get
            Return Resources.GetString("R22930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22931() As String
        Get
            Return Resources.GetString("R22931", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text22932() As String
        Get
            Return Resources.GetString("R22932", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text23 comes after Text22932 and before Text23001 for the same string-ordering reason as
    ''' Text22. Its key is the short literal "R23".
    ''' </summary>
    Friend Shared ReadOnly Property Text23() As String
        Get
            Return Resources.GetString("R23", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A short run of consecutive keys starts here, "R23001" through "R23009", followed by another
    ''' run beginning at R23100.
    ''' </summary>
    Friend Shared ReadOnly Property Text23001() As String
        Get
            Return Resources.GetString("R23001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23002() As String
        Get
            Return Resources.GetString("R23002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23003() As String
        Get
            Return Resources.GetString("R23003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23004() As String
        Get
            Return Resources.GetString("R23004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23005() As String
        Get
            Return Resources.GetString("R23005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23006() As String
        Get
            Return Resources.GetString("R23006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23007() As String
        Get
            Return Resources.GetString("R23007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23008() As String
        Get
            Return Resources.GetString("R23008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23009() As String
        Get
            Return Resources.GetString("R23009", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A five-key run, "R23100" through "R23104", starts here. Its properties have the same shape
    ''' as the rest: Shared, ReadOnly, getter only.
    ''' </summary>
    Friend Shared ReadOnly Property Text23100() As String
        Get
            Return Resources.GetString("R23100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23101() As String
        Get
            Return Resources.GetString("R23101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23102() As String
        Get
            Return Resources.GetString("R23102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23103() As String
        Get
            Return Resources.GetString("R23103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23104() As String
        Get
            Return Resources.GetString("R23104", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A ten-key run, "R23400" through "R23409", starts here. Text23409 closes the run, and the
    ''' next property is Text24.
    ''' </summary>
    Friend Shared ReadOnly Property Text23400() As String
        Get
            Return Resources.GetString("R23400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23401() As String
        Get
            Return Resources.GetString("R23401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23402() As String
        Get
            Return Resources.GetString("R23402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23403() As String
        Get
            Return Resources.GetString("R23403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23404() As String
        Get
            Return Resources.GetString("R23404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23405() As String
        Get
            Return Resources.GetString("R23405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23406() As String
        Get
            Return Resources.GetString("R23406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23407() As String
        Get
            Return Resources.GetString("R23407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23408() As String
        Get
            Return Resources.GetString("R23408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text23409() As String
        Get
            Return Resources.GetString("R23409", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text24 sorts before Text24001 because "Text24" is a prefix of "Text24001". Its key is "R24",
    ''' which is separate from every longer key that begins with those characters.
    ''' </summary>
    Friend Shared ReadOnly Property Text24() As String
        Get
            Return Resources.GetString("R24", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A run of "R24001" through "R24028" starts here. Text2401 falls inside it by name order, so
    ''' the run is not unbroken in the file.
    ''' </summary>
    Friend Shared ReadOnly Property Text24001() As String
        Get
            Return Resources.GetString("R24001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24002() As String
        Get
            Return Resources.GetString("R24002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24003() As String
        Get
            Return Resources.GetString("R24003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24004() As String
        Get
            Return Resources.GetString("R24004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24005() As String
        Get
            Return Resources.GetString("R24005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24006() As String
        Get
            Return Resources.GetString("R24006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24007() As String
        Get
            Return Resources.GetString("R24007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24008() As String
        Get
            Return Resources.GetString("R24008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24009() As String
        Get
            Return Resources.GetString("R24009", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text2401 sits between Text24009 and Text24010 because the names are compared as strings. At
    ''' the fifth character, "Text2401" and "Text24010" agree up to "Text2401", and the shorter name
    ''' sorts first. Its key "R2401" is a four-digit key, not a member of the R240xx run around it.
    ''' </summary>
    Friend Shared ReadOnly Property Text2401() As String
        Get
            ' The literal is "R2401", not "R24010". The next property, Text24010, reads "R24010",
            ' so the two names differ only by a trailing zero, and so do their keys.
            Return Resources.GetString("R2401", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The R240xx run continues here with "R24010" after the Text2401 interruption. It goes on to
    ''' R24028.
    ''' </summary>
    Friend Shared ReadOnly Property Text24010() As String
        Get
            Return Resources.GetString("R24010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24011() As String
        Get
            Return Resources.GetString("R24011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24012() As String
        Get
            Return Resources.GetString("R24012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24013() As String
        Get
            Return Resources.GetString("R24013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24014() As String
        Get
            Return Resources.GetString("R24014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24015() As String
        Get
            Return Resources.GetString("R24015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24016() As String
        Get
            Return Resources.GetString("R24016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24017() As String
        Get
            Return Resources.GetString("R24017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24018() As String
        Get
            Return Resources.GetString("R24018", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24019() As String
        Get
            Return Resources.GetString("R24019", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24020() As String
        Get
            Return Resources.GetString("R24020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24021() As String
        Get
            Return Resources.GetString("R24021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24022() As String
        Get
            Return Resources.GetString("R24022", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Each getter is independent. Changing the culture argument in one property, for example to
    ''' force a fixed culture, would affect that key only, and the others would keep following
    ''' _resourceCulture.
    ''' </summary>
    Friend Shared ReadOnly Property Text24023() As String
        Get
            Return Resources.GetString("R24023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24024() As String
        Get
            Return Resources.GetString("R24024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24025() As String
        Get
            Return Resources.GetString("R24025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24026() As String
        Get
            Return Resources.GetString("R24026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24027() As String
        Get
            Return Resources.GetString("R24027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24028() As String
        Get
            Return Resources.GetString("R24028", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text24400 is a single key between R24028 and the run that starts at R24500.
    ''' </summary>
    Friend Shared ReadOnly Property Text24400() As String
        Get
            Return Resources.GetString("R24400", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This starts the longest consecutive run in the file, "R24500" through "R24599", one property
    ''' per key.
    ''' </summary>
    Friend Shared ReadOnly Property Text24500() As String
        Get
            Return Resources.GetString("R24500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24501() As String
        Get
            Return Resources.GetString("R24501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24502() As String
        Get
            Return Resources.GetString("R24502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24503() As String
        Get
            Return Resources.GetString("R24503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24504() As String
        Get
            Return Resources.GetString("R24504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24505() As String
        Get
            Return Resources.GetString("R24505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24506() As String
        Get
            Return Resources.GetString("R24506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24507() As String
        Get
            Return Resources.GetString("R24507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24508() As String
        Get
            Return Resources.GetString("R24508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24509() As String
        Get
            Return Resources.GetString("R24509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24510() As String
        Get
            Return Resources.GetString("R24510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24511() As String
        Get
            Return Resources.GetString("R24511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24512() As String
        Get
            Return Resources.GetString("R24512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24513() As String
        Get
            Return Resources.GetString("R24513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24514() As String
        Get
            Return Resources.GetString("R24514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24515() As String
        Get
            Return Resources.GetString("R24515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24516() As String
        Get
            Return Resources.GetString("R24516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24517() As String
        Get
            Return Resources.GetString("R24517", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text24518 reads "R24518". In this run the last three digits of the name go up by one for
    ''' each property. A gap or repeat found in editing should be checked against the key literal,
    ''' not inferred from position.
    ''' </summary>
    Friend Shared ReadOnly Property Text24518() As String
        Get
            Return Resources.GetString("R24518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24519() As String
        Get
            Return Resources.GetString("R24519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24520() As String
        Get
            Return Resources.GetString("R24520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24521() As String
        Get
            Return Resources.GetString("R24521", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24522() As String
        Get
            Return Resources.GetString("R24522", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24523() As String
        Get
            Return Resources.GetString("R24523", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24524() As String
        Get
            Return Resources.GetString("R24524", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24525() As String
        Get
            Return Resources.GetString("R24525", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24526() As String
        Get
            Return Resources.GetString("R24526", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24527() As String
        Get
            Return Resources.GetString("R24527", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24528() As String
        Get
            Return Resources.GetString("R24528", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24529() As String
        Get
            Return Resources.GetString("R24529", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24530() As String
        Get
            Return Resources.GetString("R24530", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24531() As String
        Get
            Return Resources.GetString("R24531", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24532() As String
        Get
            Return Resources.GetString("R24532", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24533() As String
        Get
            Return Resources.GetString("R24533", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24534() As String
        Get
            Return Resources.GetString("R24534", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24535() As String
        Get
            Return Resources.GetString("R24535", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24536() As String
        Get
            Return Resources.GetString("R24536", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24537() As String
        Get
            Return Resources.GetString("R24537", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24538() As String
        Get
            Return Resources.GetString("R24538", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24539() As String
        Get
            Return Resources.GetString("R24539", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24540() As String
        Get
            Return Resources.GetString("R24540", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24541() As String
        Get
            Return Resources.GetString("R24541", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24542() As String
        Get
            Return Resources.GetString("R24542", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24543() As String
        Get
            Return Resources.GetString("R24543", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24544() As String
        Get
            Return Resources.GetString("R24544", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24545() As String
        Get
            Return Resources.GetString("R24545", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24546() As String
        Get
            Return Resources.GetString("R24546", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24547() As String
        Get
            Return Resources.GetString("R24547", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24548() As String
        Get
            Return Resources.GetString("R24548", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24549() As String
        Get
            Return Resources.GetString("R24549", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text24550 is partway through the R245xx run. Its getter has the same single-call shape: key
    ''' literal plus the shared culture field, returned unchanged.
    ''' </summary>
    Friend Shared ReadOnly Property Text24550() As String
        Get
            Return Resources.GetString("R24550", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24551() As String
        Get
            Return Resources.GetString("R24551", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24552() As String
        Get
            Return Resources.GetString("R24552", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24553() As String
        Get
            Return Resources.GetString("R24553", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24554() As String
        Get
            Return Resources.GetString("R24554", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24555() As String
        Get
            Return Resources.GetString("R24555", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24556() As String
        Get
            Return Resources.GetString("R24556", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24557() As String
        Get
            Return Resources.GetString("R24557", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24558() As String
        Get
            Return Resources.GetString("R24558", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24559() As String
        Get
            Return Resources.GetString("R24559", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24560() As String
        Get
            Return Resources.GetString("R24560", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24561() As String
        Get
            Return Resources.GetString("R24561", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24562() As String
        Get
            Return Resources.GetString("R24562", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24563() As String
        Get
            Return Resources.GetString("R24563", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24564() As String
        Get
            Return Resources.GetString("R24564", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24565() As String
        Get
            Return Resources.GetString("R24565", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24566() As String
        Get
            Return Resources.GetString("R24566", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24567() As String
        Get
            Return Resources.GetString("R24567", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24568() As String
        Get
            Return Resources.GetString("R24568", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24569() As String
        Get
            Return Resources.GetString("R24569", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24570() As String
        Get
            Return Resources.GetString("R24570", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24571() As String
        Get
            Return Resources.GetString("R24571", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24572() As String
        Get
            Return Resources.GetString("R24572", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24573() As String
        Get
            Return Resources.GetString("R24573", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' If the lookup for "R24574" returns Nothing, the property passes it straight back, because
    ''' the getter adds no default or check. Callers should not assume a non-empty string.
    ''' </summary>
    Friend Shared ReadOnly Property Text24574() As String
        Get
            Return Resources.GetString("R24574", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24575() As String
        Get
            Return Resources.GetString("R24575", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24576() As String
        Get
            Return Resources.GetString("R24576", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24577() As String
        Get
            Return Resources.GetString("R24577", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24578() As String
        Get
            Return Resources.GetString("R24578", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24579() As String
        Get
            Return Resources.GetString("R24579", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24580() As String
        Get
            Return Resources.GetString("R24580", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24581() As String
        Get
            Return Resources.GetString("R24581", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24582() As String
        Get
            Return Resources.GetString("R24582", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24583() As String
        Get
            Return Resources.GetString("R24583", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24584() As String
        Get
            Return Resources.GetString("R24584", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24585() As String
        Get
            Return Resources.GetString("R24585", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24586() As String
        Get
            Return Resources.GetString("R24586", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24587() As String
        Get
            Return Resources.GetString("R24587", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24588() As String
        Get
            Return Resources.GetString("R24588", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24589() As String
        Get
            Return Resources.GetString("R24589", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24590() As String
        Get
            Return Resources.GetString("R24590", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24591() As String
        Get
            Return Resources.GetString("R24591", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24592() As String
        Get
            Return Resources.GetString("R24592", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24593() As String
        Get
            Return Resources.GetString("R24593", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24594() As String
        Get
            Return Resources.GetString("R24594", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24595() As String
        Get
            Return Resources.GetString("R24595", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24596() As String
        Get
            Return Resources.GetString("R24596", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24597() As String
        Get
            Return Resources.GetString("R24597", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24598() As String
        Get
            Return Resources.GetString("R24598", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text24599 ends the R245xx run. The next key in the file is R24700, not R24600.
    ''' </summary>
    Friend Shared ReadOnly Property Text24599() As String
        Get
            Return Resources.GetString("R24599", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A run of "R24700" through "R24719" starts here.
    ''' </summary>
    Friend Shared ReadOnly Property Text24700() As String
        Get
            Return Resources.GetString("R24700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24701() As String
        Get
            Return Resources.GetString("R24701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24702() As String
        Get
            Return Resources.GetString("R24702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24703() As String
        Get
            Return Resources.GetString("R24703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24704() As String
        Get
            Return Resources.GetString("R24704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24705() As String
        Get
            Return Resources.GetString("R24705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24706() As String
        Get
            Return Resources.GetString("R24706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24707() As String
        Get
            Return Resources.GetString("R24707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24708() As String
        Get
            Return Resources.GetString("R24708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24709() As String
        Get
            Return Resources.GetString("R24709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24710() As String
        Get
            Return Resources.GetString("R24710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24711() As String
        Get
            Return Resources.GetString("R24711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24712() As String
        Get
            Return Resources.GetString("R24712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24713() As String
        Get
            Return Resources.GetString("R24713", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text24714 follows the same pattern. Renaming the property breaks callers at compile time,
    ''' but changing only its key literal silently changes the text they receive.
    ''' </summary>
    Friend Shared ReadOnly Property Text24714() As String
        Get
            Return Resources.GetString("R24714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24715() As String
        Get
            Return Resources.GetString("R24715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24716() As String
        Get
            Return Resources.GetString("R24716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24717() As String
        Get
            Return Resources.GetString("R24717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24718() As String
        Get
            Return Resources.GetString("R24718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24719() As String
        Get
            Return Resources.GetString("R24719", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A run of "R24800" through "R24834" starts here.
    ''' </summary>
    Friend Shared ReadOnly Property Text24800() As String
        Get
            Return Resources.GetString("R24800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24801() As String
        Get
            Return Resources.GetString("R24801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24802() As String
        Get
            Return Resources.GetString("R24802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24803() As String
        Get
            Return Resources.GetString("R24803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24804() As String
        Get
            Return Resources.GetString("R24804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24805() As String
        Get
            Return Resources.GetString("R24805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24806() As String
        Get
            Return Resources.GetString("R24806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24807() As String
        Get
            Return Resources.GetString("R24807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24808() As String
        Get
            Return Resources.GetString("R24808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24809() As String
        Get
            Return Resources.GetString("R24809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24810() As String
        Get
            Return Resources.GetString("R24810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24811() As String
        Get
            Return Resources.GetString("R24811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24812() As String
        Get
            Return Resources.GetString("R24812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24813() As String
        Get
            Return Resources.GetString("R24813", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24814() As String
        Get
            Return Resources.GetString("R24814", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24815() As String
        Get
            Return Resources.GetString("R24815", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24816() As String
        Get
            Return Resources.GetString("R24816", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24817() As String
        Get
            Return Resources.GetString("R24817", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24818() As String
        Get
            Return Resources.GetString("R24818", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24819() As String
        Get
            Return Resources.GetString("R24819", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text24820 reads "R24820", following the matching-number rule that holds throughout this
    ''' file.
    ''' </summary>
    Friend Shared ReadOnly Property Text24820() As String
        Get
            Return Resources.GetString("R24820", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24821() As String
        Get
            Return Resources.GetString("R24821", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24822() As String
        Get
            Return Resources.GetString("R24822", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24823() As String
        Get
            Return Resources.GetString("R24823", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24824() As String
        Get
            Return Resources.GetString("R24824", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24825() As String
        Get
            Return Resources.GetString("R24825", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24826() As String
        Get
            Return Resources.GetString("R24826", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24827() As String
        Get
            Return Resources.GetString("R24827", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24828() As String
        Get
            Return Resources.GetString("R24828", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24829() As String
        Get
            Return Resources.GetString("R24829", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24830() As String
        Get
            Return Resources.GetString("R24830", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24831() As String
        Get
            Return Resources.GetString("R24831", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24832() As String
        Get
            Return Resources.GetString("R24832", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24833() As String
        Get
            Return Resources.GetString("R24833", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24834() As String
        Get
            Return Resources.GetString("R24834", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A nine-key run, "R24900" through "R24908", starts here. It is the last group before Text25.
    ''' </summary>
    Friend Shared ReadOnly Property Text24900() As String
        Get
            Return Resources.GetString("R24900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24901() As String
        Get
            Return Resources.GetString("R24901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24902() As String
        Get
            Return Resources.GetString("R24902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24903() As String
        Get
            Return Resources.GetString("R24903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24904() As String
        Get
            Return Resources.GetString("R24904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24905() As String
        Get
            Return Resources.GetString("R24905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24906() As String
        Get
            Return Resources.GetString("R24906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24907() As String
        Get
            Return Resources.GetString("R24907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text24908() As String
        Get
            Return Resources.GetString("R24908", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text25 comes after Text24908 and before Text25000 by string order, as Text22, Text23 and
    ''' Text24 do in their places. Its key is the short literal "R25".
    ''' </summary>
    Friend Shared ReadOnly Property Text25() As String
        Get
            Return Resources.GetString("R25", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A run of "R25000" through "R25012" starts here.
    ''' </summary>
    Friend Shared ReadOnly Property Text25000() As String
        Get
            Return Resources.GetString("R25000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25001() As String
        Get
            Return Resources.GetString("R25001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25002() As String
        Get
            Return Resources.GetString("R25002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25003() As String
        Get
            Return Resources.GetString("R25003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25004() As String
        Get
            Return Resources.GetString("R25004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25005() As String
        Get
            Return Resources.GetString("R25005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25006() As String
        Get
            Return Resources.GetString("R25006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25007() As String
        Get
            Return Resources.GetString("R25007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25008() As String
        Get
            Return Resources.GetString("R25008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25009() As String
        Get
            Return Resources.GetString("R25009", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text25010 reads "R25010". Because the getter uses the current value of _resourceCulture at
    ''' each call, code that caches the returned string keeps the old text after a culture change.
    ''' </summary>
    Friend Shared ReadOnly Property Text25010() As String
        Get
            Return Resources.GetString("R25010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25011() As String
        Get
            Return Resources.GetString("R25011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25012() As String
        Get
            Return Resources.GetString("R25012", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The last run in the file starts here, "R25100" through "R25112".
    ''' </summary>
    Friend Shared ReadOnly Property Text25100() As String
        Get
            Return Resources.GetString("R25100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25101() As String
        Get
            Return Resources.GetString("R25101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25102() As String
        Get
            Return Resources.GetString("R25102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25103() As String
        Get
            Return Resources.GetString("R25103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25104() As String
        Get
            Return Resources.GetString("R25104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25105() As String
        Get
            Return Resources.GetString("R25105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25106() As String
        Get
            Return Resources.GetString("R25106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25107() As String
        Get
            Return Resources.GetString("R25107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25108() As String
        Get
            Return Resources.GetString("R25108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25109() As String
        Get
            Return Resources.GetString("R25109", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25110() As String
        Get
            Return Resources.GetString("R25110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Text25111() As String
        Get
            Return Resources.GetString("R25111", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text25112 is the last property in this part of the class, and its key "R25112" is the
    ''' highest numbered key here. Like every getter above, it returns what Resources.GetString
    ''' gives for the key and _resourceCulture, with no processing of its own.
    ''' </summary>
    Friend Shared ReadOnly Property Text25112() As String
        Get
            Return Resources.GetString("R25112", _resourceCulture)
        End Get
    End Property
End Class
