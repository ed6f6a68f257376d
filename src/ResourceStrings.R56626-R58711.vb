Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
Partial Friend Class ResourceStrings
    
    ''' <summary>
    ''' Every property in this class has the same shape. Its getter builds no key at run time; it
    ''' passes a fixed literal and the shared _resourceCulture field to Resources.GetString and
    ''' returns the result as is. The literal is "R" followed by the digits after "Text" in the
    ''' property name, here "R56626". Nothing is cached in the property, so each read does a fresh
    ''' lookup that uses whatever value _resourceCulture holds at that moment.
    ''' </summary>
    Friend Shared ReadOnly Property Text56626() As String
        Get
            ' The key literal is the only link between this property and its stored text. Renaming
            ' the property leaves the key unchanged. Editing the literal points the property at a
            ' different entry while its name stays the same, so the two must be changed together.
            Return Resources.GetString("R56626", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The property is Shared and ReadOnly with only a Get accessor, so callers read
    ''' ResourceStrings.Text56627 without an instance and can never assign it. Changing the text
    ''' means changing the stored entry for "R56627", not this code.
    ''' </summary>
    Friend Shared ReadOnly Property Text56627() As String
        Get
            ' The culture argument is not chosen per property. Every getter passes the same
            ' _resourceCulture field, so one assignment to that field changes the language of
            ' every property in the class at once.
            Return Resources.GetString("R56627", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56628() As String
        Get
            Return Resources.GetString("R56628", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56629() As String
        Get
            Return Resources.GetString("R56629", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56630() As String
        Get
            Return Resources.GetString("R56630", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' For keys of equal length, such as the run from "R56626" to "R56630" and the one starting at
    ''' "R56700", numeric order and character-by-character order agree. A new five-digit key
    ''' therefore goes between its numeric neighbours.
    ''' </summary>
    Friend Shared ReadOnly Property Text56700() As String
        Get
            Return Resources.GetString("R56700", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56701() As String
        Get
            Return Resources.GetString("R56701", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56702() As String
        Get
            Return Resources.GetString("R56702", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Keys "R56800" through "R56817" form an unbroken run in which each property's digits rise by
    ''' one. Each one still maps only to its own literal, so position in the list has no effect on
    ''' which entry is read.
    ''' </summary>
    Friend Shared ReadOnly Property Text56800() As String
        Get
            Return Resources.GetString("R56800", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56801() As String
        Get
            Return Resources.GetString("R56801", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56802() As String
        Get
            Return Resources.GetString("R56802", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56803() As String
        Get
            Return Resources.GetString("R56803", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56804() As String
        Get
            Return Resources.GetString("R56804", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56805() As String
        Get
            Return Resources.GetString("R56805", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56806() As String
        Get
            Return Resources.GetString("R56806", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56807() As String
        Get
            Return Resources.GetString("R56807", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56808() As String
        Get
            Return Resources.GetString("R56808", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56809() As String
        Get
            Return Resources.GetString("R56809", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56810() As String
        Get
            Return Resources.GetString("R56810", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56811() As String
        Get
            Return Resources.GetString("R56811", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56812() As String
        Get
            Return Resources.GetString("R56812", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56813() As String
        Get
            Return Resources.GetString("R56813", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56814() As String
        Get
            Return Resources.GetString("R56814", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56815() As String
        Get
            Return Resources.GetString("R56815", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56816() As String
        Get
            Return Resources.GetString("R56816", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56817() As String
        Get
            Return Resources.GetString("R56817", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56900() As String
        Get
            Return Resources.GetString("R56900", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text56901() As String
        Get
            Return Resources.GetString("R56901", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Text57 falls between Text56901 and Text5700 because the listing is ordered by key text, not
    ''' by number. "R56901" sorts before "R57" because at the third character '6' is less than '7'.
    ''' "R57" sorts before "R5700" because a string that is a prefix of another sorts first.
    ''' </summary>
    Friend Shared ReadOnly Property Text57() As String
        Get
            Return Resources.GetString("R57", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' "R5700" comes before "R57000" only because it is a prefix of it. The ten keys "R57000" to
    ''' "R57009" then follow before "R5701", so keys of four and five digits are interleaved rather
    ''' than grouped by length.
    ''' </summary>
    Friend Shared ReadOnly Property Text5700() As String
        Get
            Return Resources.GetString("R5700", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57000() As String
        Get
            Return Resources.GetString("R57000", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57001() As String
        Get
            Return Resources.GetString("R57001", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57002() As String
        Get
            Return Resources.GetString("R57002", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57003() As String
        Get
            Return Resources.GetString("R57003", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57004() As String
        Get
            Return Resources.GetString("R57004", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57005() As String
        Get
            Return Resources.GetString("R57005", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57006() As String
        Get
            Return Resources.GetString("R57006", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57007() As String
        Get
            Return Resources.GetString("R57007", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57008() As String
        Get
            Return Resources.GetString("R57008", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57009() As String
        Get
            Return Resources.GetString("R57009", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' "R5701" follows "R57009" and not "R5700". Comparing "R57009" with "R5701", the first four
    ''' characters match and then '0' is less than '1', so every six-character key starting "R5700"
    ''' lands before it.
    ''' </summary>
    Friend Shared ReadOnly Property Text5701() As String
        Get
            Return Resources.GetString("R5701", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57010() As String
        Get
            Return Resources.GetString("R57010", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57011() As String
        Get
            Return Resources.GetString("R57011", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5702() As String
        Get
            Return Resources.GetString("R5702", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5703() As String
        Get
            Return Resources.GetString("R5703", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5704() As String
        Get
            Return Resources.GetString("R5704", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5705() As String
        Get
            Return Resources.GetString("R5705", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5706() As String
        Get
            Return Resources.GetString("R5706", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5707() As String
        Get
            Return Resources.GetString("R5707", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5708() As String
        Get
            Return Resources.GetString("R5708", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5709() As String
        Get
            Return Resources.GetString("R5709", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' "R5710" follows "R5709" as the next four-digit key. It is then followed at once by "R57100",
    ''' since "R5710" is a prefix of "R57100" and sorts ahead of it.
    ''' </summary>
    Friend Shared ReadOnly Property Text5710() As String
        Get
            Return Resources.GetString("R5710", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57100() As String
        Get
            Return Resources.GetString("R57100", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57101() As String
        Get
            Return Resources.GetString("R57101", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57102() As String
        Get
            Return Resources.GetString("R57102", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Text57104 is placed directly after Text57102 because nothing between them sorts in that
    ''' order. Each getter stands alone, so the order of declarations never changes a result.
    ''' </summary>
    Friend Shared ReadOnly Property Text57104() As String
        Get
            Return Resources.GetString("R57104", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57105() As String
        Get
            Return Resources.GetString("R57105", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57106() As String
        Get
            Return Resources.GetString("R57106", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57107() As String
        Get
            Return Resources.GetString("R57107", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57108() As String
        Get
            Return Resources.GetString("R57108", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57109() As String
        Get
            Return Resources.GetString("R57109", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57110() As String
        Get
            Return Resources.GetString("R57110", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57111() As String
        Get
            Return Resources.GetString("R57111", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57112() As String
        Get
            Return Resources.GetString("R57112", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57113() As String
        Get
            Return Resources.GetString("R57113", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57114() As String
        Get
            Return Resources.GetString("R57114", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57115() As String
        Get
            Return Resources.GetString("R57115", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57116() As String
        Get
            Return Resources.GetString("R57116", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57117() As String
        Get
            Return Resources.GetString("R57117", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' "R5718" comes after "R57117" because, after the shared "R571", '1' is less than '8'. Every
    ''' key in the "R5711x" series is therefore listed before this shorter key.
    ''' </summary>
    Friend Shared ReadOnly Property Text5718() As String
        Get
            Return Resources.GetString("R5718", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5719() As String
        Get
            Return Resources.GetString("R5719", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5720() As String
        Get
            Return Resources.GetString("R5720", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' "R5720" is a prefix of "R57200", so Text57200 directly follows Text5720. The three-key
    ''' "R572xx" series is then followed by "R5721", which compares greater than "R57202" at the
    ''' fifth character.
    ''' </summary>
    Friend Shared ReadOnly Property Text57200() As String
        Get
            Return Resources.GetString("R57200", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57201() As String
        Get
            Return Resources.GetString("R57201", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57202() As String
        Get
            Return Resources.GetString("R57202", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5721() As String
        Get
            Return Resources.GetString("R5721", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5722() As String
        Get
            Return Resources.GetString("R5722", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5723() As String
        Get
            Return Resources.GetString("R5723", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5725() As String
        Get
            Return Resources.GetString("R5725", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5726() As String
        Get
            Return Resources.GetString("R5726", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5727() As String
        Get
            Return Resources.GetString("R5727", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5728() As String
        Get
            Return Resources.GetString("R5728", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5729() As String
        Get
            Return Resources.GetString("R5729", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5730() As String
        Get
            Return Resources.GetString("R5730", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The "R573xx" series begins right after "R5730" for the same prefix reason. It runs up to
    ''' "R57309" and is then followed by "R5731", because '0' is less than '1' at the fifth
    ''' character.
    ''' </summary>
    Friend Shared ReadOnly Property Text57300() As String
        Get
            Return Resources.GetString("R57300", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57301() As String
        Get
            Return Resources.GetString("R57301", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57302() As String
        Get
            Return Resources.GetString("R57302", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57303() As String
        Get
            Return Resources.GetString("R57303", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57304() As String
        Get
            Return Resources.GetString("R57304", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57305() As String
        Get
            Return Resources.GetString("R57305", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57306() As String
        Get
            Return Resources.GetString("R57306", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57307() As String
        Get
            Return Resources.GetString("R57307", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57308() As String
        Get
            Return Resources.GetString("R57308", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57309() As String
        Get
            Return Resources.GetString("R57309", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5731() As String
        Get
            Return Resources.GetString("R5731", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' "R57312" sorts after "R5731" as an extension of it. The series continues through "R57319"
    ''' before "R5732", and again through "R57323" before "R5733", interleaving two key lengths.
    ''' </summary>
    Friend Shared ReadOnly Property Text57312() As String
        Get
            Return Resources.GetString("R57312", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57313() As String
        Get
            Return Resources.GetString("R57313", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57314() As String
        Get
            Return Resources.GetString("R57314", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57315() As String
        Get
            Return Resources.GetString("R57315", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57316() As String
        Get
            Return Resources.GetString("R57316", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57317() As String
        Get
            Return Resources.GetString("R57317", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57318() As String
        Get
            Return Resources.GetString("R57318", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57319() As String
        Get
            Return Resources.GetString("R57319", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5732() As String
        Get
            Return Resources.GetString("R5732", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57320() As String
        Get
            Return Resources.GetString("R57320", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57321() As String
        Get
            Return Resources.GetString("R57321", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57322() As String
        Get
            Return Resources.GetString("R57322", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57323() As String
        Get
            Return Resources.GetString("R57323", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5733() As String
        Get
            Return Resources.GetString("R5733", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5734() As String
        Get
            Return Resources.GetString("R5734", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5735() As String
        Get
            Return Resources.GetString("R5735", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5736() As String
        Get
            Return Resources.GetString("R5736", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5737() As String
        Get
            Return Resources.GetString("R5737", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5738() As String
        Get
            Return Resources.GetString("R5738", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5739() As String
        Get
            Return Resources.GetString("R5739", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5740() As String
        Get
            Return Resources.GetString("R5740", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The "R574xx" keys sit between "R5740" and "R5741" by prefix ordering, in the same way as the
    ''' "R573xx" keys sit between "R5730" and "R5731".
    ''' </summary>
    Friend Shared ReadOnly Property Text57400() As String
        Get
            Return Resources.GetString("R57400", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57401() As String
        Get
            Return Resources.GetString("R57401", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57402() As String
        Get
            Return Resources.GetString("R57402", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57403() As String
        Get
            Return Resources.GetString("R57403", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5741() As String
        Get
            Return Resources.GetString("R5741", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5742() As String
        Get
            Return Resources.GetString("R5742", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5743() As String
        Get
            Return Resources.GetString("R5743", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5744() As String
        Get
            Return Resources.GetString("R5744", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5745() As String
        Get
            Return Resources.GetString("R5745", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5746() As String
        Get
            Return Resources.GetString("R5746", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5747() As String
        Get
            Return Resources.GetString("R5747", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5748() As String
        Get
            Return Resources.GetString("R5748", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5749() As String
        Get
            Return Resources.GetString("R5749", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5750() As String
        Get
            Return Resources.GetString("R5750", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The "R575xx" keys follow "R5750" and precede "R5751". After "R5751" there are no longer
    ''' four-digit neighbours, so the five-digit "R576xx" and "R577xx" series follow one after
    ''' another.
    ''' </summary>
    Friend Shared ReadOnly Property Text57500() As String
        Get
            Return Resources.GetString("R57500", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57501() As String
        Get
            Return Resources.GetString("R57501", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57502() As String
        Get
            Return Resources.GetString("R57502", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57503() As String
        Get
            Return Resources.GetString("R57503", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57504() As String
        Get
            Return Resources.GetString("R57504", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57505() As String
        Get
            Return Resources.GetString("R57505", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57506() As String
        Get
            Return Resources.GetString("R57506", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57507() As String
        Get
            Return Resources.GetString("R57507", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text5751() As String
        Get
            Return Resources.GetString("R5751", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57600() As String
        Get
            Return Resources.GetString("R57600", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57601() As String
        Get
            Return Resources.GetString("R57601", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57602() As String
        Get
            Return Resources.GetString("R57602", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57603() As String
        Get
            Return Resources.GetString("R57603", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Keys "R57700" through "R57753" form the longest unbroken run here. Each getter is still an
    ''' independent lookup, so any one of them can be moved or removed without affecting the others.
    ''' </summary>
    Friend Shared ReadOnly Property Text57700() As String
        Get
            Return Resources.GetString("R57700", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57701() As String
        Get
            Return Resources.GetString("R57701", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57702() As String
        Get
            Return Resources.GetString("R57702", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57703() As String
        Get
            Return Resources.GetString("R57703", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57704() As String
        Get
            Return Resources.GetString("R57704", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57705() As String
        Get
            Return Resources.GetString("R57705", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57706() As String
        Get
            Return Resources.GetString("R57706", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57707() As String
        Get
            Return Resources.GetString("R57707", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57708() As String
        Get
            Return Resources.GetString("R57708", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57709() As String
        Get
            Return Resources.GetString("R57709", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57710() As String
        Get
            Return Resources.GetString("R57710", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57711() As String
        Get
            Return Resources.GetString("R57711", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57712() As String
        Get
            Return Resources.GetString("R57712", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57713() As String
        Get
            Return Resources.GetString("R57713", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57714() As String
        Get
            Return Resources.GetString("R57714", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57715() As String
        Get
            Return Resources.GetString("R57715", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57716() As String
        Get
            Return Resources.GetString("R57716", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57717() As String
        Get
            Return Resources.GetString("R57717", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57718() As String
        Get
            Return Resources.GetString("R57718", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57719() As String
        Get
            Return Resources.GetString("R57719", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57720() As String
        Get
            Return Resources.GetString("R57720", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57721() As String
        Get
            Return Resources.GetString("R57721", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57722() As String
        Get
            Return Resources.GetString("R57722", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57723() As String
        Get
            Return Resources.GetString("R57723", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57724() As String
        Get
            Return Resources.GetString("R57724", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57725() As String
        Get
            Return Resources.GetString("R57725", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57726() As String
        Get
            Return Resources.GetString("R57726", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57727() As String
        Get
            Return Resources.GetString("R57727", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57728() As String
        Get
            Return Resources.GetString("R57728", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57729() As String
        Get
            Return Resources.GetString("R57729", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57730() As String
        Get
            Return Resources.GetString("R57730", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57731() As String
        Get
            Return Resources.GetString("R57731", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57732() As String
        Get
            Return Resources.GetString("R57732", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57733() As String
        Get
            Return Resources.GetString("R57733", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57734() As String
        Get
            Return Resources.GetString("R57734", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57735() As String
        Get
            Return Resources.GetString("R57735", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57736() As String
        Get
            Return Resources.GetString("R57736", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57737() As String
        Get
            Return Resources.GetString("R57737", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57738() As String
        Get
            Return Resources.GetString("R57738", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57739() As String
        Get
            Return Resources.GetString("R57739", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57740() As String
        Get
            Return Resources.GetString("R57740", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57741() As String
        Get
            Return Resources.GetString("R57741", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57742() As String
        Get
            Return Resources.GetString("R57742", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57743() As String
        Get
            Return Resources.GetString("R57743", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57744() As String
        Get
            Return Resources.GetString("R57744", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57745() As String
        Get
            Return Resources.GetString("R57745", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57746() As String
        Get
            Return Resources.GetString("R57746", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57747() As String
        Get
            Return Resources.GetString("R57747", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57748() As String
        Get
            Return Resources.GetString("R57748", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57749() As String
        Get
            Return Resources.GetString("R57749", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57750() As String
        Get
            Return Resources.GetString("R57750", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57751() As String
        Get
            Return Resources.GetString("R57751", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57752() As String
        Get
            Return Resources.GetString("R57752", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57753() As String
        Get
            Return Resources.GetString("R57753", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Text578 follows Text57753 because, after the shared "R57", '7' is less than '8'. It precedes
    ''' Text57800 because "R578" is a prefix of "R57800". A three-digit key can therefore sit inside
    ''' a run of five-digit keys.
    ''' </summary>
    Friend Shared ReadOnly Property Text578() As String
        Get
            Return Resources.GetString("R578", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57800() As String
        Get
            Return Resources.GetString("R57800", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57801() As String
        Get
            Return Resources.GetString("R57801", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57802() As String
        Get
            Return Resources.GetString("R57802", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57803() As String
        Get
            Return Resources.GetString("R57803", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57804() As String
        Get
            Return Resources.GetString("R57804", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57805() As String
        Get
            Return Resources.GetString("R57805", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57806() As String
        Get
            Return Resources.GetString("R57806", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57807() As String
        Get
            Return Resources.GetString("R57807", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57808() As String
        Get
            Return Resources.GetString("R57808", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Text57810 comes directly after Text57808 in key order. The lookup passes the literal
    ''' "R57810" as is, so the key must match the stored entry's name exactly.
    ''' </summary>
    Friend Shared ReadOnly Property Text57810() As String
        Get
            Return Resources.GetString("R57810", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57900() As String
        Get
            Return Resources.GetString("R57900", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57901() As String
        Get
            Return Resources.GetString("R57901", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57902() As String
        Get
            Return Resources.GetString("R57902", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57903() As String
        Get
            Return Resources.GetString("R57903", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57904() As String
        Get
            Return Resources.GetString("R57904", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text57905() As String
        Get
            Return Resources.GetString("R57905", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Text58 follows Text57905 because "R57905" is less than "R58" at the third character, where
    ''' '7' is less than '8'. It precedes Text58000 as a prefix, which is the same rule that placed
    ''' Text57 earlier.
    ''' </summary>
    Friend Shared ReadOnly Property Text58() As String
        Get
            ' Like every getter here, this returns the result of Resources.GetString unchanged.
            ' Nothing is trimmed, formatted or replaced with a default in this file, so callers
            ' get exactly what the lookup yields for "R58" in the current _resourceCulture.
            Return Resources.GetString("R58", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58000() As String
        Get
            Return Resources.GetString("R58000", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58001() As String
        Get
            Return Resources.GetString("R58001", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58002() As String
        Get
            Return Resources.GetString("R58002", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58003() As String
        Get
            Return Resources.GetString("R58003", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58004() As String
        Get
            Return Resources.GetString("R58004", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58005() As String
        Get
            Return Resources.GetString("R58005", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58006() As String
        Get
            Return Resources.GetString("R58006", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58007() As String
        Get
            Return Resources.GetString("R58007", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58008() As String
        Get
            Return Resources.GetString("R58008", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58009() As String
        Get
            Return Resources.GetString("R58009", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58010() As String
        Get
            Return Resources.GetString("R58010", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58011() As String
        Get
            Return Resources.GetString("R58011", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58012() As String
        Get
            Return Resources.GetString("R58012", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58013() As String
        Get
            Return Resources.GetString("R58013", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58014() As String
        Get
            Return Resources.GetString("R58014", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58015() As String
        Get
            Return Resources.GetString("R58015", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58016() As String
        Get
            Return Resources.GetString("R58016", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The "R581xx" series runs from "R58100" to "R58109". Equal-length keys keep numeric and
    ''' ordinal order in step, so a new "R5811x" key would go after "R58109".
    ''' </summary>
    Friend Shared ReadOnly Property Text58100() As String
        Get
            Return Resources.GetString("R58100", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58101() As String
        Get
            Return Resources.GetString("R58101", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58102() As String
        Get
            Return Resources.GetString("R58102", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58103() As String
        Get
            Return Resources.GetString("R58103", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58104() As String
        Get
            Return Resources.GetString("R58104", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58105() As String
        Get
            Return Resources.GetString("R58105", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58106() As String
        Get
            Return Resources.GetString("R58106", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58107() As String
        Get
            Return Resources.GetString("R58107", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58108() As String
        Get
            Return Resources.GetString("R58108", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58109() As String
        Get
            Return Resources.GetString("R58109", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Keys "R58200" to "R58212" continue in rising order. Each getter returns only its own entry,
    ''' and no property combines or depends on another.
    ''' </summary>
    Friend Shared ReadOnly Property Text58200() As String
        Get
            Return Resources.GetString("R58200", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58201() As String
        Get
            Return Resources.GetString("R58201", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58202() As String
        Get
            Return Resources.GetString("R58202", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58203() As String
        Get
            Return Resources.GetString("R58203", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58204() As String
        Get
            Return Resources.GetString("R58204", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58205() As String
        Get
            Return Resources.GetString("R58205", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58206() As String
        Get
            Return Resources.GetString("R58206", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58207() As String
        Get
            Return Resources.GetString("R58207", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58208() As String
        Get
            Return Resources.GetString("R58208", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58209() As String
        Get
            Return Resources.GetString("R58209", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58210() As String
        Get
            Return Resources.GetString("R58210", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58211() As String
        Get
            Return Resources.GetString("R58211", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58212() As String
        Get
            Return Resources.GetString("R58212", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The short "R583xx" series runs from "R58300" to "R58304" and is followed directly by
    ''' "R584xx". This is the order that character-by-character comparison gives for six-character
    ''' keys.
    ''' </summary>
    Friend Shared ReadOnly Property Text58300() As String
        Get
            Return Resources.GetString("R58300", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58301() As String
        Get
            Return Resources.GetString("R58301", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58302() As String
        Get
            Return Resources.GetString("R58302", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58303() As String
        Get
            Return Resources.GetString("R58303", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58304() As String
        Get
            Return Resources.GetString("R58304", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Keys "R58400" to "R58419" are one consecutive run. Each property name and its key share the
    ''' same digits, which is the invariant that lets a caller find the entry by reading the name.
    ''' </summary>
    Friend Shared ReadOnly Property Text58400() As String
        Get
            Return Resources.GetString("R58400", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58401() As String
        Get
            Return Resources.GetString("R58401", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58402() As String
        Get
            Return Resources.GetString("R58402", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58403() As String
        Get
            Return Resources.GetString("R58403", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58404() As String
        Get
            Return Resources.GetString("R58404", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58405() As String
        Get
            Return Resources.GetString("R58405", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58406() As String
        Get
            Return Resources.GetString("R58406", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58407() As String
        Get
            Return Resources.GetString("R58407", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58408() As String
        Get
            Return Resources.GetString("R58408", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58409() As String
        Get
            Return Resources.GetString("R58409", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58410() As String
        Get
            Return Resources.GetString("R58410", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58411() As String
        Get
            Return Resources.GetString("R58411", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58412() As String
        Get
            Return Resources.GetString("R58412", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58413() As String
        Get
            Return Resources.GetString("R58413", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58414() As String
        Get
            Return Resources.GetString("R58414", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58415() As String
        Get
            Return Resources.GetString("R58415", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58416() As String
        Get
            Return Resources.GetString("R58416", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58417() As String
        Get
            Return Resources.GetString("R58417", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58418() As String
        Get
            Return Resources.GetString("R58418", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58419() As String
        Get
            Return Resources.GetString("R58419", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The "R585xx" run starts at "R58501". It is the largest series in the 58 range, reaching
    ''' "R58536", and every entry is read with the same shared culture as the rest of the class.
    ''' </summary>
    Friend Shared ReadOnly Property Text58501() As String
        Get
            Return Resources.GetString("R58501", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58502() As String
        Get
            Return Resources.GetString("R58502", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58503() As String
        Get
            Return Resources.GetString("R58503", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58504() As String
        Get
            Return Resources.GetString("R58504", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58505() As String
        Get
            Return Resources.GetString("R58505", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58506() As String
        Get
            Return Resources.GetString("R58506", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58507() As String
        Get
            Return Resources.GetString("R58507", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58508() As String
        Get
            Return Resources.GetString("R58508", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58509() As String
        Get
            Return Resources.GetString("R58509", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58510() As String
        Get
            Return Resources.GetString("R58510", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58511() As String
        Get
            Return Resources.GetString("R58511", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58512() As String
        Get
            Return Resources.GetString("R58512", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58513() As String
        Get
            Return Resources.GetString("R58513", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58514() As String
        Get
            Return Resources.GetString("R58514", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58515() As String
        Get
            Return Resources.GetString("R58515", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58516() As String
        Get
            Return Resources.GetString("R58516", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58517() As String
        Get
            Return Resources.GetString("R58517", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58518() As String
        Get
            Return Resources.GetString("R58518", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58519() As String
        Get
            Return Resources.GetString("R58519", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58520() As String
        Get
            Return Resources.GetString("R58520", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58521() As String
        Get
            Return Resources.GetString("R58521", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58522() As String
        Get
            Return Resources.GetString("R58522", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58523() As String
        Get
            Return Resources.GetString("R58523", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58524() As String
        Get
            Return Resources.GetString("R58524", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58525() As String
        Get
            Return Resources.GetString("R58525", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58526() As String
        Get
            Return Resources.GetString("R58526", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58527() As String
        Get
            Return Resources.GetString("R58527", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58528() As String
        Get
            Return Resources.GetString("R58528", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58529() As String
        Get
            Return Resources.GetString("R58529", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58530() As String
        Get
            Return Resources.GetString("R58530", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58531() As String
        Get
            Return Resources.GetString("R58531", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58532() As String
        Get
            Return Resources.GetString("R58532", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58533() As String
        Get
            Return Resources.GetString("R58533", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58534() As String
        Get
            Return Resources.GetString("R58534", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58535() As String
        Get
            Return Resources.GetString("R58535", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58536() As String
        Get
            Return Resources.GetString("R58536", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Keys "R58600" to "R58611" follow in rising order. These getters have no parameters, so any
    ''' formatting of the returned text is left to the caller.
    ''' </summary>
    Friend Shared ReadOnly Property Text58600() As String
        Get
            Return Resources.GetString("R58600", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58601() As String
        Get
            Return Resources.GetString("R58601", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58602() As String
        Get
            Return Resources.GetString("R58602", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58603() As String
        Get
            Return Resources.GetString("R58603", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58604() As String
        Get
            Return Resources.GetString("R58604", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58605() As String
        Get
            Return Resources.GetString("R58605", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58606() As String
        Get
            Return Resources.GetString("R58606", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58607() As String
        Get
            Return Resources.GetString("R58607", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58608() As String
        Get
            Return Resources.GetString("R58608", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58609() As String
        Get
            Return Resources.GetString("R58609", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58610() As String
        Get
            Return Resources.GetString("R58610", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58611() As String
        Get
            Return Resources.GetString("R58611", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The "R587xx" series runs from "R58700" to "R58711" and closes this part of the class. Its
    ''' getters follow the same fixed-literal, shared-culture lookup as every property above.
    ''' </summary>
    Friend Shared ReadOnly Property Text58700() As String
        Get
            Return Resources.GetString("R58700", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58701() As String
        Get
            Return Resources.GetString("R58701", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58702() As String
        Get
            Return Resources.GetString("R58702", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58703() As String
        Get
            Return Resources.GetString("R58703", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58704() As String
        Get
            Return Resources.GetString("R58704", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58705() As String
        Get
            Return Resources.GetString("R58705", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58706() As String
        Get
            Return Resources.GetString("R58706", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58707() As String
        Get
            Return Resources.GetString("R58707", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58708() As String
        Get
            Return Resources.GetString("R58708", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58709() As String
        Get
            Return Resources.GetString("R58709", _resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Text58710() As String
        Get
            Return Resources.GetString("R58710", _resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' This is the last property in this part of the class. Because ResourceStrings is declared
    ''' Partial, the compiler merges these members with any other Partial declarations of
    ''' ResourceStrings into one class, so they share the same Resources and _resourceCulture
    ''' members.
    ''' </summary>
    Friend Shared ReadOnly Property Text58711() As String
        Get
            ' The pattern repeats exactly for the final key, "R58711". Any change to how lookups
            ' are made, such as a different culture source, has to be made in every getter or in
            ' the shared members they call.
            Return Resources.GetString("R58711", _resourceCulture)
        End Get
    End Property
End Class
