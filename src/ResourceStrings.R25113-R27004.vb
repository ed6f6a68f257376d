Partial Friend Class ResourceStrings

    ''' <summary>
    ''' The property name carries the key without its "R" prefix, so ResourceString25113 reads key
    ''' "R25113". The key is a plain string literal that the compiler never checks against the
    ''' resource data. A wrong digit still builds and shows only when the text is read. The
    ''' properties are read-only and Friend, so callers in this assembly can read a text but cannot
    ''' replace it.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25113() As String
        Get
            ' The lookup runs on every read, so a caller that keeps the returned string must read
            ' the property again to get the text for a new culture.
            Return Resources.GetString("R25113", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25114 belongs to a run of 17 properties, R25113 through R25129, whose keys go
    ''' up by one with no gap: 25129 − 25113 + 1 = 17.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25114() As String
        Get
            ' Resources.GetString receives the literal key and the current _resourceCulture, and
            ' its result is returned unchanged. Nothing in the getter trims, formats or
            ' substitutes text, so the caller gets exactly what the lookup produced.
            Return Resources.GetString("R25114", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A pasted copy of this property renamed ResourceString25116 but still holding "R25115" would
    ''' compile and return the R25115 text. The number in the name and the number in the literal
    ''' must be edited together.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25115() As String
        Get
            ' No Try block surrounds the call, so any exception that Resources.GetString raises
            ' for "R25115" or for the current culture passes straight to the code that read the
            ' property.
            Return Resources.GetString("R25115", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Because the property is Shared, callers can read it as ResourceStrings.ResourceString25116,
    ''' and no ResourceStrings object has to be created before the text can be read.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25116() As String
        Get
            ' Both arguments are taken at the moment of the read. The key literal never changes,
            ' but _resourceCulture is whatever the shared value holds at that instant, so one
            ' property can yield different texts over a run.
            Return Resources.GetString("R25116", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25117() As String
        Get
            ' The getter keeps no field of its own. Two reads with _resourceCulture unchanged
            ' therefore hand Resources.GetString the same pair of arguments: "R25117" and that
            ' culture.
            Return Resources.GetString("R25117", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' With only a Get block, a line such as ResourceStrings.ResourceString25118 = "x" is a compile
    ''' error. The text behind "R25118" can be changed only in the resource data, not from code.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25118() As String
        Get
            Return Resources.GetString("R25118", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25119() As String
        Get
            ' When there is no entry for "R25119", the property returns whatever
            ' Resources.GetString gives back in that case; the getter adds no check, default or
            ' placeholder of its own.
            Return Resources.GetString("R25119", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The name ResourceString25120 must be unique within ResourceStrings. Because the class is
    ''' Partial, a second property with this name in any declaration of the class stops the build.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25120() As String
        Get
            Return Resources.GetString("R25120", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25121() As String
        Get
            ' Every getter in this file passes the same _resourceCulture. A change to that value
            ' reaches this property and all its neighbours together at their next read, and no
            ' property here picks a culture of its own.
            Return Resources.GetString("R25121", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25122() As String
        Get
            ' Renaming this property to another number changes only what callers write. The text
            ' it returns still depends solely on the literal "R25122" and on _resourceCulture.
            Return Resources.GetString("R25122", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25123() As String
        Get
            ' The body is a single Return, so each read of ResourceString25123 costs one
            ' Resources.GetString call, and a loop that reads it on every pass repeats that call
            ' every time.
            Return Resources.GetString("R25123", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' To check a property against its key, drop "ResourceString" from its name and put "R" in
    ''' front. ResourceString25124 gives "R25124", which is the literal in its getter.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25124() As String
        Get
            Return Resources.GetString("R25124", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25125() As String
        Get
            ' Key "R25125" is six characters, "R" plus five digits. Every key in this run has that
            ' length, which is why their text order and their numeric order agree.
            Return Resources.GetString("R25125", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25126() As String
        Get
            ' Reading ResourceString25126 calls Resources.GetString for "R25126" alone and reads
            ' no other key, so no property here depends on another one having been read first.
            Return Resources.GetString("R25126", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25127() As String
        Get
            ' If _resourceCulture changes between two reads of ResourceString25127, the first read
            ' looks up "R25127" under the old value and the second under the new one; nothing here
            ' pins the culture for a caller.
            Return Resources.GetString("R25127", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25128() As String
        Get
            Return Resources.GetString("R25128", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25129 closes the first run. The next property in this file is
    ''' ResourceString25200, so no key from R25130 to R25199 is read here.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25129() As String
        Get
            ' "R25129" sorts before "R25200" both as text and as a number: the two keys first
            ' differ at their fourth character, where '1' is less than '2'.
            Return Resources.GetString("R25129", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25200 opens a run of 28 properties, R25200 through R25227: 25227 − 25200 + 1 =
    ''' 28.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25200() As String
        Get
            ' The first four characters, "R252", are the same for every key in this run, so only
            ' the last two digits, here 00, tell its entries apart.
            Return Resources.GetString("R25200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25201() As String
        Get
            ' ResourceString25201 sits second in its run, one above ResourceString25200, and its
            ' literal "R25201" differs from that neighbour in the last character only.
            Return Resources.GetString("R25201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25202() As String
        Get
            Return Resources.GetString("R25202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25203() As String
        Get
            ' Nothing is kept between reads: the getter returns the value of this call and stores
            ' nothing, so each read of ResourceString25203 goes back to Resources.GetString.
            Return Resources.GetString("R25203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25204() As String
        Get
            ' ResourceString25204 is fifth in its run: 25204 − 25200 + 1 = 5.
            Return Resources.GetString("R25204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25205() As String
        Get
            Return Resources.GetString("R25205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25206() As String
        Get
            ' Like every property in this class declaration, ResourceString25206 takes no
            ' parameters, so a caller cannot pass a culture per read; only _resourceCulture
            ' decides it.
            Return Resources.GetString("R25206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25207() As String
        Get
            Return Resources.GetString("R25207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25208() As String
        Get
            Return Resources.GetString("R25208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25209() As String
        Get
            Return Resources.GetString("R25209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25210 follows ResourceString25209. "R25209" and "R25210" first differ at the
    ''' fifth character, where '0' is less than '1', so text order and numeric order agree.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25210() As String
        Get
            Return Resources.GetString("R25210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25211() As String
        Get
            ' Code that compares this returned text with a fixed string depends on the current
            ' culture, because "R25211" can give different text under another _resourceCulture.
            Return Resources.GetString("R25211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25212() As String
        Get
            Return Resources.GetString("R25212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25213() As String
        Get
            Return Resources.GetString("R25213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25214() As String
        Get
            Return Resources.GetString("R25214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25215() As String
        Get
            ' A caller that needs the "R25215" text in two cultures at once cannot get both from
            ' this property, since its only culture input is the shared _resourceCulture.
            Return Resources.GetString("R25215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25216() As String
        Get
            Return Resources.GetString("R25216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25217() As String
        Get
            Return Resources.GetString("R25217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25218() As String
        Get
            Return Resources.GetString("R25218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25219() As String
        Get
            Return Resources.GetString("R25219", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25220 is 21st in its run: 25220 − 25200 + 1 = 21. The step from "R25219" turns
    ''' on the fifth character, '1' then '2'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25220() As String
        Get
            Return Resources.GetString("R25220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25221() As String
        Get
            Return Resources.GetString("R25221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25222() As String
        Get
            Return Resources.GetString("R25222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25223() As String
        Get
            Return Resources.GetString("R25223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25224() As String
        Get
            ' As with its neighbours, the key "R25224" is the only thing that makes this getter
            ' different from any other in the file; the call and the culture argument are the
            ' same.
            Return Resources.GetString("R25224", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25225() As String
        Get
            Return Resources.GetString("R25225", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25226() As String
        Get
            Return Resources.GetString("R25226", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25227 is the 28th and last of its run, and ResourceString25300 comes next in
    ''' this file. "R25227" sorts before "R25300" because '2' is less than '3' at the fourth
    ''' character.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25227() As String
        Get
            Return Resources.GetString("R25227", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25300 begins 22 properties, R25300 through R25321, read in rising order with
    ''' no gap: 25321 − 25300 + 1 = 22.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25300() As String
        Get
            ' The call hands only "R25300" and _resourceCulture to Resources.GetString, so the
            ' returned text depends on nothing else in this class.
            Return Resources.GetString("R25300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25301() As String
        Get
            Return Resources.GetString("R25301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25302() As String
        Get
            Return Resources.GetString("R25302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25303() As String
        Get
            ' The getter places no limit on the length or content of the result. An empty or
            ' multi-line entry under "R25303" is passed back just as Resources.GetString gives it.
            Return Resources.GetString("R25303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25304() As String
        Get
            Return Resources.GetString("R25304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25305() As String
        Get
            Return Resources.GetString("R25305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25306() As String
        Get
            ' The literal "R25306" shares its first five characters, "R2530", with nine other keys
            ' here, R25300 through R25309, so the final digit alone picks the entry.
            Return Resources.GetString("R25306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25307() As String
        Get
            Return Resources.GetString("R25307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25308() As String
        Get
            Return Resources.GetString("R25308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25309() As String
        Get
            Return Resources.GetString("R25309", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25310 moves the run from 2530x to 2531x. The keys "R25309" and "R25310" first
    ''' differ at the fifth character, '0' against '1'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25310() As String
        Get
            Return Resources.GetString("R25310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25311() As String
        Get
            Return Resources.GetString("R25311", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' No property here has to be read before another. Each getter works on its own, given only
    ''' that Resources and _resourceCulture can be read when it runs.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25312() As String
        Get
            Return Resources.GetString("R25312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25313() As String
        Get
            Return Resources.GetString("R25313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25314() As String
        Get
            Return Resources.GetString("R25314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25315() As String
        Get
            Return Resources.GetString("R25315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25316() As String
        Get
            ' Any exception from the lookup of "R25316" is not caught here, so a caller that must
            ' keep going when a text cannot be read has to handle it at the point of the read.
            Return Resources.GetString("R25316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25317() As String
        Get
            Return Resources.GetString("R25317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25318() As String
        Get
            Return Resources.GetString("R25318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25319() As String
        Get
            Return Resources.GetString("R25319", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25320 is 21st of the 22 in its run: 25320 − 25300 + 1 = 21.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25320() As String
        Get
            Return Resources.GetString("R25320", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25321 ends this run of 22, and the next property in this file is
    ''' ResourceString25400. It sorts after this one because '3' is less than '4' at the fourth
    ''' character.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25321() As String
        Get
            Return Resources.GetString("R25321", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25400 opens 30 properties, R25400 through R25429: 25429 − 25400 + 1 = 30.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25400() As String
        Get
            ' The key passed here, "R25400", has the same six-character shape as every key from
            ' R25113 up to R25857 in this file, so those keys sort the same way as text and as
            ' numbers.
            Return Resources.GetString("R25400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25401() As String
        Get
            Return Resources.GetString("R25401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25402() As String
        Get
            Return Resources.GetString("R25402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25403() As String
        Get
            ' ResourceString25403 is fourth in its run: 25403 − 25400 + 1 = 4.
            Return Resources.GetString("R25403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25404() As String
        Get
            Return Resources.GetString("R25404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25405() As String
        Get
            Return Resources.GetString("R25405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25406() As String
        Get
            Return Resources.GetString("R25406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25407() As String
        Get
            Return Resources.GetString("R25407", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R25408" shares "R2540" with nine other keys, R25400 through R25409, and only its last
    ''' digit, 8, sets it apart.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25408() As String
        Get
            Return Resources.GetString("R25408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25409() As String
        Get
            Return Resources.GetString("R25409", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' At ResourceString25410 the keys pass from 2540x to 2541x. "R25409" precedes "R25410" because
    ''' '0' is less than '1' at the fifth character.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25410() As String
        Get
            Return Resources.GetString("R25410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25411() As String
        Get
            Return Resources.GetString("R25411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25412() As String
        Get
            Return Resources.GetString("R25412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25413() As String
        Get
            Return Resources.GetString("R25413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25414() As String
        Get
            ' Reading ResourceString25414 twice with the same _resourceCulture makes two identical
            ' calls, because the getter holds no result to reuse.
            Return Resources.GetString("R25414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25415() As String
        Get
            Return Resources.GetString("R25415", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25416() As String
        Get
            Return Resources.GetString("R25416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25417() As String
        Get
            Return Resources.GetString("R25417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25418() As String
        Get
            Return Resources.GetString("R25418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25419() As String
        Get
            Return Resources.GetString("R25419", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25420 is 21st of 30: 25420 − 25400 + 1 = 21. "R25419" and "R25420" first
    ''' differ at the fifth character, '1' against '2'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25420() As String
        Get
            Return Resources.GetString("R25420", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25421() As String
        Get
            Return Resources.GetString("R25421", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25422() As String
        Get
            Return Resources.GetString("R25422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25423() As String
        Get
            Return Resources.GetString("R25423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25424() As String
        Get
            ' Changing _resourceCulture does not touch this property directly; the next read of
            ' ResourceString25424 simply passes the new value to Resources.GetString.
            Return Resources.GetString("R25424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25425() As String
        Get
            Return Resources.GetString("R25425", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25426() As String
        Get
            Return Resources.GetString("R25426", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25427() As String
        Get
            Return Resources.GetString("R25427", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25428() As String
        Get
            Return Resources.GetString("R25428", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25429 closes the run, and ResourceString25600 comes next here, so no key
    ''' beginning "R255" is read in this file. "R25429" sorts first because '4' is less than '6' at
    ''' the fourth character.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25429() As String
        Get
            Return Resources.GetString("R25429", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25600 starts the longest unbroken run in this file: 100 properties, R25600
    ''' through R25699, followed directly by ResourceString25700.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25600() As String
        Get
            ' All 100 keys in this run begin "R256", so the last two digits, 00 to 99, are the
            ' only part that varies across it.
            Return Resources.GetString("R25600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25601() As String
        Get
            Return Resources.GetString("R25601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25602() As String
        Get
            Return Resources.GetString("R25602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25603() As String
        Get
            Return Resources.GetString("R25603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25604() As String
        Get
            Return Resources.GetString("R25604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25605() As String
        Get
            ' ResourceString25605 is sixth of the hundred: 25605 − 25600 + 1 = 6.
            Return Resources.GetString("R25605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25606() As String
        Get
            Return Resources.GetString("R25606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25607() As String
        Get
            Return Resources.GetString("R25607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25608() As String
        Get
            Return Resources.GetString("R25608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25609() As String
        Get
            Return Resources.GetString("R25609", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25610 is the 11th of the hundred: 25610 − 25600 + 1 = 11. "R25609" and
    ''' "R25610" first differ at the fifth character, '0' against '1'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25610() As String
        Get
            Return Resources.GetString("R25610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25611() As String
        Get
            Return Resources.GetString("R25611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25612() As String
        Get
            Return Resources.GetString("R25612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25613() As String
        Get
            Return Resources.GetString("R25613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25614() As String
        Get
            Return Resources.GetString("R25614", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25615() As String
        Get
            Return Resources.GetString("R25615", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25616() As String
        Get
            Return Resources.GetString("R25616", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25617() As String
        Get
            Return Resources.GetString("R25617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25618() As String
        Get
            Return Resources.GetString("R25618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25619() As String
        Get
            Return Resources.GetString("R25619", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25620 follows ResourceString25619. The keys first differ at the fifth
    ''' character, '1' against '2', so both orders agree.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25620() As String
        Get
            Return Resources.GetString("R25620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25621() As String
        Get
            Return Resources.GetString("R25621", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25622() As String
        Get
            Return Resources.GetString("R25622", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25623() As String
        Get
            Return Resources.GetString("R25623", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25624() As String
        Get
            Return Resources.GetString("R25624", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25625() As String
        Get
            Return Resources.GetString("R25625", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25626() As String
        Get
            Return Resources.GetString("R25626", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25627() As String
        Get
            Return Resources.GetString("R25627", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25628() As String
        Get
            Return Resources.GetString("R25628", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25629() As String
        Get
            Return Resources.GetString("R25629", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25630 is 31st in the run: 25630 − 25600 + 1 = 31.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25630() As String
        Get
            Return Resources.GetString("R25630", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25631() As String
        Get
            Return Resources.GetString("R25631", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25632() As String
        Get
            Return Resources.GetString("R25632", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25633() As String
        Get
            Return Resources.GetString("R25633", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25634() As String
        Get
            Return Resources.GetString("R25634", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25635() As String
        Get
            Return Resources.GetString("R25635", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25636() As String
        Get
            Return Resources.GetString("R25636", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25637() As String
        Get
            Return Resources.GetString("R25637", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25638() As String
        Get
            Return Resources.GetString("R25638", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25639() As String
        Get
            Return Resources.GetString("R25639", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25640 is 41st in the run: 25640 − 25600 + 1 = 41.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25640() As String
        Get
            Return Resources.GetString("R25640", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25641() As String
        Get
            Return Resources.GetString("R25641", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25642() As String
        Get
            Return Resources.GetString("R25642", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25643() As String
        Get
            Return Resources.GetString("R25643", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25644() As String
        Get
            Return Resources.GetString("R25644", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25645() As String
        Get
            Return Resources.GetString("R25645", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25646() As String
        Get
            Return Resources.GetString("R25646", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25647() As String
        Get
            Return Resources.GetString("R25647", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25648() As String
        Get
            Return Resources.GetString("R25648", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25649() As String
        Get
            Return Resources.GetString("R25649", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25650 has 50 properties before it in this run, 25600 through 25649, and 49
    ''' after it, 25651 through 25699.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25650() As String
        Get
            ' Like the other getters, this one returns the lookup result directly, so a caller
            ' cannot tell from the property alone whether "R25650" was found for the culture or
            ' not.
            Return Resources.GetString("R25650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25651() As String
        Get
            Return Resources.GetString("R25651", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25652() As String
        Get
            Return Resources.GetString("R25652", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25653() As String
        Get
            Return Resources.GetString("R25653", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25654() As String
        Get
            Return Resources.GetString("R25654", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25655() As String
        Get
            Return Resources.GetString("R25655", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25656() As String
        Get
            Return Resources.GetString("R25656", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25657() As String
        Get
            Return Resources.GetString("R25657", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25658() As String
        Get
            Return Resources.GetString("R25658", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25659() As String
        Get
            Return Resources.GetString("R25659", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25660 is 61st in the run: 25660 − 25600 + 1 = 61.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25660() As String
        Get
            Return Resources.GetString("R25660", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25661() As String
        Get
            Return Resources.GetString("R25661", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25662() As String
        Get
            Return Resources.GetString("R25662", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25663() As String
        Get
            Return Resources.GetString("R25663", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25664() As String
        Get
            Return Resources.GetString("R25664", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25665() As String
        Get
            Return Resources.GetString("R25665", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25666() As String
        Get
            Return Resources.GetString("R25666", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25667() As String
        Get
            Return Resources.GetString("R25667", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25668() As String
        Get
            Return Resources.GetString("R25668", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25669() As String
        Get
            Return Resources.GetString("R25669", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25670 is 71st in the run: 25670 − 25600 + 1 = 71.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25670() As String
        Get
            Return Resources.GetString("R25670", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25671() As String
        Get
            Return Resources.GetString("R25671", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25672() As String
        Get
            Return Resources.GetString("R25672", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25673() As String
        Get
            Return Resources.GetString("R25673", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25674() As String
        Get
            Return Resources.GetString("R25674", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25675() As String
        Get
            Return Resources.GetString("R25675", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25676() As String
        Get
            Return Resources.GetString("R25676", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25677() As String
        Get
            Return Resources.GetString("R25677", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25678() As String
        Get
            Return Resources.GetString("R25678", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25679() As String
        Get
            Return Resources.GetString("R25679", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25680 is 81st in the run: 25680 − 25600 + 1 = 81.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25680() As String
        Get
            Return Resources.GetString("R25680", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25681() As String
        Get
            Return Resources.GetString("R25681", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25682() As String
        Get
            Return Resources.GetString("R25682", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25683() As String
        Get
            Return Resources.GetString("R25683", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25684() As String
        Get
            Return Resources.GetString("R25684", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25685() As String
        Get
            Return Resources.GetString("R25685", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25686() As String
        Get
            Return Resources.GetString("R25686", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25687() As String
        Get
            Return Resources.GetString("R25687", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25688() As String
        Get
            Return Resources.GetString("R25688", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25689() As String
        Get
            Return Resources.GetString("R25689", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25690 is 91st in the run, leaving ten more properties, 25690 through 25699,
    ''' before the run ends.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25690() As String
        Get
            Return Resources.GetString("R25690", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25691() As String
        Get
            Return Resources.GetString("R25691", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25692() As String
        Get
            Return Resources.GetString("R25692", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25693() As String
        Get
            Return Resources.GetString("R25693", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25694() As String
        Get
            Return Resources.GetString("R25694", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25695() As String
        Get
            Return Resources.GetString("R25695", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25696() As String
        Get
            Return Resources.GetString("R25696", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25697() As String
        Get
            Return Resources.GetString("R25697", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25698() As String
        Get
            Return Resources.GetString("R25698", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25699 is the hundredth property of the run begun by ResourceString25600: 25699
    ''' − 25600 + 1 = 100.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25699() As String
        Get
            Return Resources.GetString("R25699", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25700 follows ResourceString25699. "R25699" and "R25700" first differ at the
    ''' fourth character, where '6' is less than '7'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25700() As String
        Get
            Return Resources.GetString("R25700", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25703 follows ResourceString25700 directly in this file, and no property here
    ''' reads "R25701" or "R25702". A property for either key would belong between these two, by
    ''' text and numeric order alike.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25703() As String
        Get
            Return Resources.GetString("R25703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25704() As String
        Get
            Return Resources.GetString("R25704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25705() As String
        Get
            Return Resources.GetString("R25705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25706() As String
        Get
            Return Resources.GetString("R25706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25707() As String
        Get
            Return Resources.GetString("R25707", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25708 is sixth in the run that starts at ResourceString25703: 25708 − 25703 +
    ''' 1 = 6.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25708() As String
        Get
            Return Resources.GetString("R25708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25709() As String
        Get
            Return Resources.GetString("R25709", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25710 follows ResourceString25709. "R25709" and "R25710" first differ at the
    ''' fifth character, '0' against '1'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25710() As String
        Get
            Return Resources.GetString("R25710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25711() As String
        Get
            Return Resources.GetString("R25711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25712() As String
        Get
            Return Resources.GetString("R25712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25713() As String
        Get
            Return Resources.GetString("R25713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25714() As String
        Get
            Return Resources.GetString("R25714", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25715 ends the 13 properties R25703 through R25715: 25715 − 25703 + 1 = 13.
    ''' The next property here reads "R25800".
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25715() As String
        Get
            Return Resources.GetString("R25715", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25800 opens 58 properties, R25800 through R25857: 25857 − 25800 + 1 = 58.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25800() As String
        Get
            ' "R25715" sorts before "R25800" because they first differ at the fourth character,
            ' where '7' is less than '8'.
            Return Resources.GetString("R25800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25801() As String
        Get
            Return Resources.GetString("R25801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25802() As String
        Get
            Return Resources.GetString("R25802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25803() As String
        Get
            Return Resources.GetString("R25803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25804() As String
        Get
            Return Resources.GetString("R25804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25805() As String
        Get
            Return Resources.GetString("R25805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25806() As String
        Get
            Return Resources.GetString("R25806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25807() As String
        Get
            Return Resources.GetString("R25807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25808() As String
        Get
            Return Resources.GetString("R25808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25809() As String
        Get
            Return Resources.GetString("R25809", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25810 is 11th in its run. "R25809" and "R25810" first differ at the fifth
    ''' character, '0' against '1'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25810() As String
        Get
            Return Resources.GetString("R25810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25811() As String
        Get
            Return Resources.GetString("R25811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25812() As String
        Get
            Return Resources.GetString("R25812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25813() As String
        Get
            Return Resources.GetString("R25813", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25814() As String
        Get
            Return Resources.GetString("R25814", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25815() As String
        Get
            Return Resources.GetString("R25815", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25816() As String
        Get
            Return Resources.GetString("R25816", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25817() As String
        Get
            Return Resources.GetString("R25817", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25818() As String
        Get
            Return Resources.GetString("R25818", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25819() As String
        Get
            Return Resources.GetString("R25819", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25820 is 21st in its run: 25820 − 25800 + 1 = 21.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25820() As String
        Get
            Return Resources.GetString("R25820", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25821() As String
        Get
            Return Resources.GetString("R25821", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25822() As String
        Get
            Return Resources.GetString("R25822", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25823() As String
        Get
            Return Resources.GetString("R25823", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25824() As String
        Get
            Return Resources.GetString("R25824", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25825() As String
        Get
            Return Resources.GetString("R25825", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25826() As String
        Get
            Return Resources.GetString("R25826", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25827() As String
        Get
            Return Resources.GetString("R25827", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25828() As String
        Get
            Return Resources.GetString("R25828", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25829() As String
        Get
            Return Resources.GetString("R25829", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25830 is 31st in its run: 25830 − 25800 + 1 = 31.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25830() As String
        Get
            Return Resources.GetString("R25830", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25831() As String
        Get
            Return Resources.GetString("R25831", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25832() As String
        Get
            Return Resources.GetString("R25832", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25833() As String
        Get
            Return Resources.GetString("R25833", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25834() As String
        Get
            Return Resources.GetString("R25834", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25835() As String
        Get
            Return Resources.GetString("R25835", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25836() As String
        Get
            Return Resources.GetString("R25836", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25837() As String
        Get
            Return Resources.GetString("R25837", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25838() As String
        Get
            Return Resources.GetString("R25838", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25839() As String
        Get
            Return Resources.GetString("R25839", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25840 is 41st in its run: 25840 − 25800 + 1 = 41.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25840() As String
        Get
            Return Resources.GetString("R25840", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25841() As String
        Get
            Return Resources.GetString("R25841", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25842() As String
        Get
            Return Resources.GetString("R25842", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25843() As String
        Get
            Return Resources.GetString("R25843", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25844() As String
        Get
            Return Resources.GetString("R25844", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25845() As String
        Get
            Return Resources.GetString("R25845", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25846() As String
        Get
            Return Resources.GetString("R25846", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25847() As String
        Get
            Return Resources.GetString("R25847", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25848() As String
        Get
            Return Resources.GetString("R25848", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25849() As String
        Get
            Return Resources.GetString("R25849", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25850 is 51st in its run, with seven more, 25851 through 25857, after it.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25850() As String
        Get
            Return Resources.GetString("R25850", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25851() As String
        Get
            Return Resources.GetString("R25851", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25852() As String
        Get
            Return Resources.GetString("R25852", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25853() As String
        Get
            Return Resources.GetString("R25853", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25854() As String
        Get
            Return Resources.GetString("R25854", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25855() As String
        Get
            Return Resources.GetString("R25855", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString25856() As String
        Get
            Return Resources.GetString("R25856", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString25857 is the last key of five digits starting "R25" in this file. The next
    ''' property, ResourceString26, has two digits in its name and therefore a three-character key.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString25857() As String
        Get
            Return Resources.GetString("R25857", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The entries follow the text order of their keys, not their numeric order. "R26" comes after
    ''' "R25857" and before "R26000" because it is a prefix of "R26000". Add new entries by the same
    ''' rule to keep the list easy to search.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26() As String
        Get
            ' Here the key is "R26", three characters, not "R26000". The digits of the name are
            ' copied into the key as they stand, with no padding, so ResourceString26 and
            ' ResourceString26000 read different entries.
            Return Resources.GetString("R26", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26000 opens 26 properties, R26000 through R26025: 26025 − 26000 + 1 = 26.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26000() As String
        Get
            ' The lookup for "R26000" uses the same _resourceCulture as the short key "R26" above,
            ' so the two texts always come from the same culture at any one moment.
            Return Resources.GetString("R26000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26001() As String
        Get
            Return Resources.GetString("R26001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26002() As String
        Get
            Return Resources.GetString("R26002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26003() As String
        Get
            Return Resources.GetString("R26003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26004() As String
        Get
            Return Resources.GetString("R26004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26005() As String
        Get
            Return Resources.GetString("R26005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26006() As String
        Get
            Return Resources.GetString("R26006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26007() As String
        Get
            Return Resources.GetString("R26007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26008() As String
        Get
            Return Resources.GetString("R26008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26009() As String
        Get
            Return Resources.GetString("R26009", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26010 follows ResourceString26009. "R26009" and "R26010" first differ at the
    ''' fifth character, '0' against '1'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26010() As String
        Get
            Return Resources.GetString("R26010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26011() As String
        Get
            Return Resources.GetString("R26011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26012() As String
        Get
            Return Resources.GetString("R26012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26013() As String
        Get
            Return Resources.GetString("R26013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26014() As String
        Get
            Return Resources.GetString("R26014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26015() As String
        Get
            Return Resources.GetString("R26015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26016() As String
        Get
            Return Resources.GetString("R26016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26017() As String
        Get
            Return Resources.GetString("R26017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26018() As String
        Get
            Return Resources.GetString("R26018", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26019() As String
        Get
            Return Resources.GetString("R26019", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26020 is 21st in its run: 26020 − 26000 + 1 = 21.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26020() As String
        Get
            Return Resources.GetString("R26020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26021() As String
        Get
            Return Resources.GetString("R26021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26022() As String
        Get
            Return Resources.GetString("R26022", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26023() As String
        Get
            Return Resources.GetString("R26023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26024() As String
        Get
            Return Resources.GetString("R26024", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26025 ends its run, and the next key here is "R26200". "R26025" sorts first
    ''' because '0' is less than '2' at the fourth character.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26025() As String
        Get
            Return Resources.GetString("R26025", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26200 opens 11 properties, R26200 through R26210: 26210 − 26200 + 1 = 11.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26200() As String
        Get
            Return Resources.GetString("R26200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26201() As String
        Get
            Return Resources.GetString("R26201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26202() As String
        Get
            Return Resources.GetString("R26202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26203() As String
        Get
            Return Resources.GetString("R26203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26204() As String
        Get
            Return Resources.GetString("R26204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26205() As String
        Get
            Return Resources.GetString("R26205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26206() As String
        Get
            Return Resources.GetString("R26206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26207() As String
        Get
            ' ResourceString26207 is eighth in its run: 26207 − 26200 + 1 = 8.
            Return Resources.GetString("R26207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26208() As String
        Get
            Return Resources.GetString("R26208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26209() As String
        Get
            Return Resources.GetString("R26209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26210 ends that run. "R26210" precedes "R26500", the next key in this file,
    ''' because '2' is less than '5' at the fourth character.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26210() As String
        Get
            Return Resources.GetString("R26210", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26500 begins six properties, R26500 through R26505, and after them comes the
    ''' four-character key "R266".
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26500() As String
        Get
            Return Resources.GetString("R26500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26501() As String
        Get
            Return Resources.GetString("R26501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26502() As String
        Get
            Return Resources.GetString("R26502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26503() As String
        Get
            Return Resources.GetString("R26503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26504() As String
        Get
            ' ResourceString26504 is fifth of the six in its run: 26504 − 26500 + 1 = 5.
            Return Resources.GetString("R26504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26505() As String
        Get
            Return Resources.GetString("R26505", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This entry also follows text order: "R266" sorts after "R26505" because '6' beats '5' in the
    ''' fourth character, and before "R26800" because '6' comes before '8'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString266() As String
        Get
            ' "R266" is passed as it stands, four characters long. ResourceString266 is therefore
            ' not a short form of any five-digit key such as R26600, and it reads only the R266
            ' entry.
            Return Resources.GetString("R266", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26800 opens 15 properties, R26800 through R26814: 26814 − 26800 + 1 = 15.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26800() As String
        Get
            Return Resources.GetString("R26800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26801() As String
        Get
            Return Resources.GetString("R26801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26802() As String
        Get
            Return Resources.GetString("R26802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26803() As String
        Get
            Return Resources.GetString("R26803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26804() As String
        Get
            Return Resources.GetString("R26804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26805() As String
        Get
            ' ResourceString26805 is sixth in its run: 26805 − 26800 + 1 = 6.
            Return Resources.GetString("R26805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26806() As String
        Get
            Return Resources.GetString("R26806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26807() As String
        Get
            Return Resources.GetString("R26807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26808() As String
        Get
            Return Resources.GetString("R26808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26809() As String
        Get
            Return Resources.GetString("R26809", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26810 follows ResourceString26809. "R26809" and "R26810" first differ at the
    ''' fifth character, '0' against '1'.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26810() As String
        Get
            Return Resources.GetString("R26810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26811() As String
        Get
            Return Resources.GetString("R26811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26812() As String
        Get
            Return Resources.GetString("R26812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26813() As String
        Get
            Return Resources.GetString("R26813", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26814 ends the run. "R26900" comes next and sorts after it because '8' is less
    ''' than '9' at the fourth character.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26814() As String
        Get
            Return Resources.GetString("R26814", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString26900 begins three properties, R26900 through R26902, and after them the keys
    ''' turn to the short "R27" and "R2700".
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString26900() As String
        Get
            Return Resources.GetString("R26900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26901() As String
        Get
            Return Resources.GetString("R26901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString26902() As String
        Get
            ' ResourceString26902 is the third and last of its run: 26902 − 26900 + 1 = 3.
            Return Resources.GetString("R26902", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' As a prefix of both "R2700" and "R27000", "R27" sorts ahead of them and after "R26902".
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString27() As String
        Get
            ' Short keys take the same path as long ones: "R27" and _resourceCulture go to
            ' Resources.GetString, and its result is returned unchanged.
            Return Resources.GetString("R27", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R2700" and "R27000" are separate keys whose property names differ only in the number of
    ''' zeros. Check the digit count when wiring a control to either one.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString2700() As String
        Get
            ' The key here is exactly "R2700". With four digits it is a different entry from
            ' "R27000", and reading this property never looks up the five-digit key.
            Return Resources.GetString("R2700", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString27000 comes after ResourceString2700 because "R2700" is a prefix of "R27000".
    ''' It opens the five properties R27000 through R27004.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString27000() As String
        Get
            Return Resources.GetString("R27000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString27001() As String
        Get
            ' "R27001" differs from "R27000" only in its last character, so the two properties sit
            ' next to each other under text order and numeric order alike.
            Return Resources.GetString("R27001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString27002() As String
        Get
            ' ResourceString27002 is third in its run: 27002 − 27000 + 1 = 3.
            Return Resources.GetString("R27002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceString27003() As String
        Get
            Return Resources.GetString("R27003", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceString27004 is the last property in this class declaration, and "R27004" is the
    ''' highest key number read in it.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceString27004() As String
        Get
            ' As with every getter above, "R27004" and the shared _resourceCulture are the only
            ' inputs, so this text follows the same culture as all the other properties here.
            Return Resources.GetString("R27004", _resourceCulture)
        End Get
    End Property
End Class
