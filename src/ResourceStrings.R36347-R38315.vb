Option Compare Text

Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Each property does a new lookup on every read and keeps no copy. A change to
    ''' _resourceCulture shows on the next read. Text already placed in a control keeps its old
    ''' language until the property is read again. A screen that reads several properties while the
    ''' culture changes can end up with texts in two languages, because each read takes the field on
    ''' its own.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36347() As String
        Get
            ' The key must match the resource name exactly as written. Option Compare Text affects
            ' only Visual Basic comparison operators in this file, not how GetString matches the
            ' key. If no culture in the fallback chain holds the key, the result is Nothing, not
            ' an empty string, so a caller that calls methods on it must allow for that. If even
            ' the neutral resources cannot be found, ResourceManager throws
            ' MissingManifestResourceException instead of returning.
            Return Resources.GetString("R36347", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The property name and the key share a number only by convention. Renaming the property
    ''' leaves the key unchanged. Editing the literal points the property at another text, and the
    ''' compiler does not catch it. Two properties may hold the same key literal without any error,
    ''' while two properties with the same name will not compile.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36348() As String
        Get
            ' If _resourceCulture is Nothing, ResourceManager uses the calling thread's
            ' CurrentUICulture instead. Two threads with different UI cultures can then get
            ' different text for R36348 from this same property.
            Return Resources.GetString("R36348", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ResourceText36349 takes no arguments and has no setter. Callers may write it with or without
    ''' empty parentheses, and any assignment to it fails to compile.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36349() As String
        Get
            ' Fallback traced for R36349: with _resourceCulture set to fr-CA, the lookup tries
            ' fr-CA, then fr, then the neutral resources. The first of these that holds the key
            ' supplies the text.
            Return Resources.GetString("R36349", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Because the property is Shared, no ResourceStrings instance is needed. Friend limits callers
    ''' to the same assembly, and every such caller goes through the same lookup.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36350() As String
        Get
            ' If the value stored under R36350 is not a string, such as an image, GetString throws
            ' InvalidOperationException rather than converting it. This key must hold string data
            ' in every culture that carries it.
            Return Resources.GetString("R36350", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36351() As String
        Get
            ' When R36351 is missing and the result is Nothing, joining it with & gives an empty
            ' piece: "Step " & Nothing yields "Step ". Calling .Length or .Trim on the same result
            ' throws NullReferenceException instead.
            Return Resources.GetString("R36351", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36352() As String
        Get
            ' The first read of any key in a culture may load that culture's satellite resources.
            ' Later reads of R36352 in that culture are answered from the resource sets
            ' ResourceManager has already loaded.
            Return Resources.GetString("R36352", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' A caller that reads ResourceText36353 inside a loop repeats the lookup on each pass. Keeping
    ''' the value in a local before the loop saves those lookups, but it fixes the text at the
    ''' culture in force when it was read.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36353() As String
        Get
            Return Resources.GetString("R36353", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36354() As String
        Get
            ' Strings are immutable, so code holding the text returned for R36354 cannot alter
            ' what later reads return. Showing different text takes another read or a different
            ' key.
            Return Resources.GetString("R36354", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36355() As String
        Get
            ' Comparing this result with = in another file follows that file's own Option Compare
            ' setting. Under Text, "OK" = "ok" is True; under Binary it is False.
            Return Resources.GetString("R36355", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36356() As String
        Get
            ' Renaming R36356 in the resource data without editing this literal still compiles.
            ' The property then returns Nothing, because the key is matched as a string only when
            ' the lookup runs.
            Return Resources.GetString("R36356", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Removing ResourceText36357 turns each use into a compile error that points at every caller.
    ''' Removing only the R36357 entry from the resources gives no error until run time.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36357() As String
        Get
            Return Resources.GetString("R36357", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36358() As String
        Get
            ' Fallback is decided key by key. In a culture that translates only some entries,
            ' R36358 may come back in the neutral language while the property just above comes
            ' back translated.
            Return Resources.GetString("R36358", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36359() As String
        Get
            ' The key is a literal, so GetString never receives a Nothing name here. Its
            ' ArgumentNullException for a missing name cannot arise from this getter.
            Return Resources.GetString("R36359", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36360() As String
        Get
            ' The getter has no Try block. Any exception GetString raises, such as
            ' MissingManifestResourceException, goes straight to the code that read
            ' ResourceText36360.
            Return Resources.GetString("R36360", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36361() As String
        Get
            ' An entry stored as an empty string comes back as "", which is not Nothing.
            ' String.IsNullOrEmpty on the result for R36361 covers both a missing key and an empty
            ' value.
            Return Resources.GetString("R36361", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36362() As String
        Get
            ' The text for R36362 is returned exactly as stored. Nothing here trims it, fills
            ' placeholders or escapes it, so any {0} in the stored text is still there for the
            ' caller to supply.
            Return Resources.GetString("R36362", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36363() As String
        Get
            ' With _resourceCulture set to CultureInfo.InvariantCulture, the lookup of R36363 goes
            ' straight to the neutral resources, because the invariant culture has no more
            ' specific culture to try first.
            Return Resources.GetString("R36363", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36364() As String
        Get
            ' Two keys may hold identical text in one culture and differ in another. A caller that
            ' wants the text of R36364 should read this property, not a neighbour whose text
            ' happens to match today.
            Return Resources.GetString("R36364", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36365() As String
        Get
            ' Two reads of this property may or may not return the same string object. Compare
            ' results with = or String.Equals, not with Is.
            Return Resources.GetString("R36365", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36366() As String
        Get
            ' Each getter names its own key. Editing this literal changes only what
            ' ResourceText36366 returns and leaves every other property as it was.
            Return Resources.GetString("R36366", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36367() As String
        Get
            ' Fallback traced for pt-BR: R36367 is looked for in pt-BR, then pt, then neutral. A
            ' pt satellite alone serves pt-BR and pt-PT readers alike, unless a more specific
            ' satellite overrides the key.
            Return Resources.GetString("R36367", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36368() As String
        Get
            ' Whenever _resourceCulture is set, the explicit culture argument takes precedence
            ' over the thread's culture. A thread whose CurrentUICulture differs still gets the
            ' text for the _resourceCulture culture.
            Return Resources.GetString("R36368", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36369() As String
        Get
            ' A missing translation raises no error. A culture lacking R36369 falls back to the
            ' neutral text without notice, so a gap in a translation shows only when the screens
            ' are viewed in that culture.
            Return Resources.GetString("R36369", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36370() As String
        Get
            ' R36347 through R36370 form an unbroken run of 24 keys, one property each, declared
            ' in key order.
            Return Resources.GetString("R36370", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The numbering jumps from R36370 to R36700, and keys are not contiguous anywhere in this
    ''' class. A key cannot be worked out by counting from its neighbor, so read the literal in each
    ''' property.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36700() As String
        Get
            ' R36700 opens a run of 14 consecutive keys that ends at R36713.
            Return Resources.GetString("R36700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36701() As String
        Get
            Return Resources.GetString("R36701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36702() As String
        Get
            Return Resources.GetString("R36702", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Visual Basic identifiers ignore case, so resourcetext36704 written in a caller compiles to
    ''' this same property. That leniency covers only the property name, not the key literal it
    ''' passes.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36703() As String
        Get
            Return Resources.GetString("R36703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36704() As String
        Get
            Return Resources.GetString("R36704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36705() As String
        Get
            ' A culture whose satellite resources are absent altogether causes no exception here.
            ' R36705 then comes from the next culture up the parent chain, ending with the neutral
            ' resources.
            Return Resources.GetString("R36705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36706() As String
        Get
            Return Resources.GetString("R36706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36707() As String
        Get
            ' The digits in R36707 are part of a string, not a number. No arithmetic is done on
            ' them, so no range or overflow applies, and the key could be any text the resources
            ' hold.
            Return Resources.GetString("R36707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36708() As String
        Get
            Return Resources.GetString("R36708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36709() As String
        Get
            ' A breakpoint here stops on every read of ResourceText36709 from anywhere in the
            ' assembly, which reveals each caller of this key at run time.
            Return Resources.GetString("R36709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36710() As String
        Get
            Return Resources.GetString("R36710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36711() As String
        Get
            ' Reading ResourceText36711 touches no other key. Its text does not depend on which
            ' properties were read before it.
            Return Resources.GetString("R36711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36712() As String
        Get
            Return Resources.GetString("R36712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36713() As String
        Get
            ' R36713 is the last of the 14-key run. The next group starts at R36800 and holds 23
            ' keys in all.
            Return Resources.GetString("R36713", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' After R36800 the next key here is R36802. Each literal stands on its own and should not be
    ''' filled in from the sequence.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText36800() As String
        Get
            ' R36800 starts a group of 23 properties running to R36823. Blocks here start at 00
            ' for R36700, R36800, R36900, R37000, R37400, R37800, R37900, R38100, R38200 and
            ' R38300; R37501, R37601 and R37701 start at 01.
            Return Resources.GetString("R36800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36802() As String
        Get
            ' In text order R36802 follows R36800 directly. A key R36801 added later would sort
            ' between them, so its property would go between these two to keep that order.
            Return Resources.GetString("R36802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36803() As String
        Get
            Return Resources.GetString("R36803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36804() As String
        Get
            ' ReadOnly here means only that there is no setter. The text for R36804 changes only
            ' when the resources change or when _resourceCulture selects another culture.
            Return Resources.GetString("R36804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36805() As String
        Get
            Return Resources.GetString("R36805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36806() As String
        Get
            Return Resources.GetString("R36806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36807() As String
        Get
            ' Fallback traced for sr-Latn-RS: R36807 is looked for in sr-Latn-RS, then sr-Latn,
            ' then sr, then the neutral resources. Each step is tried only if the previous culture
            ' lacks the key.
            Return Resources.GetString("R36807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36808() As String
        Get
            Return Resources.GetString("R36808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36809() As String
        Get
            ' A missing R36809 and an R36809 stored as "" both add nothing visible when joined
            ' with &. The two cases differ only where a caller tests for Nothing.
            Return Resources.GetString("R36809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36810() As String
        Get
            Return Resources.GetString("R36810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36811() As String
        Get
            ' Reflection and data binding by member name see ResourceText36811, not the key
            ' R36811. A binding that names the key itself finds no such member here.
            Return Resources.GetString("R36811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36812() As String
        Get
            Return Resources.GetString("R36812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36813() As String
        Get
            ' Adding a translation for R36813 needs only new resource data for that culture. This
            ' getter already passes the culture through and picks the entry up with no code
            ' change.
            Return Resources.GetString("R36813", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36814() As String
        Get
            Return Resources.GetString("R36814", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36815() As String
        Get
            ' The only inputs are the fixed key and _resourceCulture. There are just three
            ' outcomes: the stored text, Nothing, or an exception from GetString.
            Return Resources.GetString("R36815", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36816() As String
        Get
            Return Resources.GetString("R36816", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36817() As String
        Get
            ' Fallback traced for de-AT: R36817 is looked for in de-AT, then de, then neutral. A
            ' de-DE entry is not part of that chain and is not used.
            Return Resources.GetString("R36817", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36818() As String
        Get
            Return Resources.GetString("R36818", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36819() As String
        Get
            ' This property offers no culture argument. Its result follows _resourceCulture, or
            ' the thread's UI culture when that field is Nothing, so text in a third culture needs
            ' a separate GetString call with the key R36819.
            Return Resources.GetString("R36819", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36820() As String
        Get
            Return Resources.GetString("R36820", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36821() As String
        Get
            ' Leading or trailing spaces stored in the text of R36821 are returned as stored. A
            ' caller that adds its own separator gets both, for example two spaces in a row.
            Return Resources.GetString("R36821", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36822() As String
        Get
            Return Resources.GetString("R36822", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36823() As String
        Get
            ' R36823 closes the group that began at R36800. The next key here is R36900, which
            ' opens a run of ten.
            Return Resources.GetString("R36823", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36900() As String
        Get
            ' R36900 through R36909 are ten consecutive keys, one property each.
            Return Resources.GetString("R36900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36901() As String
        Get
            Return Resources.GetString("R36901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36902() As String
        Get
            Return Resources.GetString("R36902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36903() As String
        Get
            Return Resources.GetString("R36903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36904() As String
        Get
            ' If the text of R36904 is used as a format string, a lone { or } in any translation
            ' makes String.Format throw FormatException in the caller, even though this getter
            ' succeeded.
            Return Resources.GetString("R36904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36905() As String
        Get
            Return Resources.GetString("R36905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36906() As String
        Get
            Return Resources.GetString("R36906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36907() As String
        Get
            ' The returned text may differ in length from culture to culture, and nothing here
            ' truncates or pads it. Any length limit a caller relies on has to hold for every
            ' translation of R36907.
            Return Resources.GetString("R36907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36908() As String
        Get
            Return Resources.GetString("R36908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText36909() As String
        Get
            ' R36909 ends the ten-key run that began at R36900.
            Return Resources.GetString("R36909", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R37" is a separate key from "R37000". It sits here because members are ordered by key as
    ''' text, and "R37" sorts after "R36909" and before "R37000". Order has no effect on lookup, so
    ''' moving it changes nothing at run time.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText37() As String
        Get
            ' Searching for the identifier ResourceText37 also matches every ResourceText37xxx
            ' property. Search for the whole identifier, or for the literal "R37" with both
            ' quotes, to find only this one.
            Return Resources.GetString("R37", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37000() As String
        Get
            ' R37000 is followed here by R37002. No property reads R37001, so a caller needing
            ' that key needs both a resource entry and a new property.
            Return Resources.GetString("R37000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37002() As String
        Get
            ' R37002 opens an unbroken run of 40 keys that ends at R37041.
            Return Resources.GetString("R37002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37003() As String
        Get
            Return Resources.GetString("R37003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37004() As String
        Get
            Return Resources.GetString("R37004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37005() As String
        Get
            ' GetString moves only up the parent chain of the culture it is given and does not try
            ' sibling cultures. With es-MX set, an es-ES entry for R37005 is never used.
            Return Resources.GetString("R37005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37006() As String
        Get
            Return Resources.GetString("R37006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37007() As String
        Get
            Return Resources.GetString("R37007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37008() As String
        Get
            Return Resources.GetString("R37008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37009() As String
        Get
            ' A new key needs a property with a matching literal and an entry in the neutral
            ' resources. An entry placed only in a satellite leaves readers in every other culture
            ' with Nothing.
            Return Resources.GetString("R37009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37010() As String
        Get
            Return Resources.GetString("R37010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37011() As String
        Get
            Return Resources.GetString("R37011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37012() As String
        Get
            Return Resources.GetString("R37012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37013() As String
        Get
            Return Resources.GetString("R37013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37014() As String
        Get
            ' The neutral resources are the last stop of every fallback chain. The neutral entry
            ' for R37014 is what any culture without its own translation shows.
            Return Resources.GetString("R37014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37015() As String
        Get
            Return Resources.GetString("R37015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37016() As String
        Get
            Return Resources.GetString("R37016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37017() As String
        Get
            Return Resources.GetString("R37017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37018() As String
        Get
            Return Resources.GetString("R37018", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37019() As String
        Get
            ' Two properties read under one culture can still be served from different resource
            ' sets. R37019 may be found in the specific culture while a neighbour is found only in
            ' its parent, and the result does not say which.
            Return Resources.GetString("R37019", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37020() As String
        Get
            Return Resources.GetString("R37020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37021() As String
        Get
            Return Resources.GetString("R37021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37022() As String
        Get
            Return Resources.GetString("R37022", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37023() As String
        Get
            Return Resources.GetString("R37023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37024() As String
        Get
            ' The getter sets no field, so an exception while reading this property leaves nothing
            ' behind in this class. A later read simply performs the lookup again.
            Return Resources.GetString("R37024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37025() As String
        Get
            Return Resources.GetString("R37025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37026() As String
        Get
            Return Resources.GetString("R37026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37027() As String
        Get
            Return Resources.GetString("R37027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37028() As String
        Get
            Return Resources.GetString("R37028", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37029() As String
        Get
            ' Inside ResourceStrings this property can be read without the class name. Elsewhere
            ' it is written ResourceStrings.ResourceText37029, unless the caller imports the
            ' class.
            Return Resources.GetString("R37029", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37030() As String
        Get
            Return Resources.GetString("R37030", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37031() As String
        Get
            Return Resources.GetString("R37031", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37032() As String
        Get
            Return Resources.GetString("R37032", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37033() As String
        Get
            Return Resources.GetString("R37033", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37034() As String
        Get
            ' The getter holds only the lookup. A wording change for R37034 belongs in the
            ' resource data and shows on the next read once the updated resources are built into
            ' the program.
            Return Resources.GetString("R37034", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37035() As String
        Get
            Return Resources.GetString("R37035", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37036() As String
        Get
            Return Resources.GetString("R37036", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37037() As String
        Get
            Return Resources.GetString("R37037", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37038() As String
        Get
            Return Resources.GetString("R37038", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37039() As String
        Get
            ' With _resourceCulture set to en-GB, R37039 is looked for in en-GB, then en, then the
            ' neutral resources. An en satellite can therefore serve every English variant at
            ' once.
            Return Resources.GetString("R37039", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37040() As String
        Get
            Return Resources.GetString("R37040", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37041() As String
        Get
            ' R37041 ends the 40-key run from R37002. It is the second longest unbroken run here,
            ' after the 95 keys from R37601.
            Return Resources.GetString("R37041", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The keys jump from R37041 to R37400, and R37402 follows R37400. New keys can go in any
    ''' position, but keeping text order makes a given key easy to find.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText37400() As String
        Get
            ' R37400 together with R37402 through R37425 gives this block 25 properties.
            Return Resources.GetString("R37400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37402() As String
        Get
            Return Resources.GetString("R37402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37403() As String
        Get
            Return Resources.GetString("R37403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37404() As String
        Get
            Return Resources.GetString("R37404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37405() As String
        Get
            ' Reading ResourceText37405 changes neither _resourceCulture nor the thread's culture;
            ' it only reads them. The properties can therefore be read in any order.
            Return Resources.GetString("R37405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37406() As String
        Get
            Return Resources.GetString("R37406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37407() As String
        Get
            Return Resources.GetString("R37407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37408() As String
        Get
            Return Resources.GetString("R37408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37409() As String
        Get
            Return Resources.GetString("R37409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37410() As String
        Get
            ' If one satellite holds a non-string value for R37410 while others hold strings, the
            ' read throws InvalidOperationException only in cultures that resolve to the bad
            ' entry. The failure can then depend on the culture set.
            Return Resources.GetString("R37410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37411() As String
        Get
            Return Resources.GetString("R37411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37412() As String
        Get
            Return Resources.GetString("R37412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37413() As String
        Get
            Return Resources.GetString("R37413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37414() As String
        Get
            Return Resources.GetString("R37414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37415() As String
        Get
            Return Resources.GetString("R37415", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37416() As String
        Get
            Return Resources.GetString("R37416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37417() As String
        Get
            Return Resources.GetString("R37417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37418() As String
        Get
            Return Resources.GetString("R37418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37419() As String
        Get
            Return Resources.GetString("R37419", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37420() As String
        Get
            ' The name ResourceText37420 carries no link to a screen or message. Its only tie to
            ' its text is the key R37420, so finding where that text appears means searching for
            ' callers of the property.
            Return Resources.GetString("R37420", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37421() As String
        Get
            Return Resources.GetString("R37421", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37422() As String
        Get
            Return Resources.GetString("R37422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37423() As String
        Get
            Return Resources.GetString("R37423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37424() As String
        Get
            Return Resources.GetString("R37424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37425() As String
        Get
            ' After R37425 the next key is R37501. R37500 has no property, so that block starts at
            ' 01.
            Return Resources.GetString("R37425", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37501() As String
        Get
            ' R37501 through R37512 are 12 consecutive keys.
            Return Resources.GetString("R37501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37502() As String
        Get
            Return Resources.GetString("R37502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37503() As String
        Get
            Return Resources.GetString("R37503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37504() As String
        Get
            Return Resources.GetString("R37504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37505() As String
        Get
            Return Resources.GetString("R37505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37506() As String
        Get
            ' When _resourceCulture names a neutral culture such as fr rather than fr-FR, the
            ' chain is fr and then the neutral resources. An entry for R37506 that exists only in
            ' an fr-FR satellite is not seen.
            Return Resources.GetString("R37506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37507() As String
        Get
            Return Resources.GetString("R37507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37508() As String
        Get
            Return Resources.GetString("R37508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37509() As String
        Get
            Return Resources.GetString("R37509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37510() As String
        Get
            Return Resources.GetString("R37510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37511() As String
        Get
            Return Resources.GetString("R37511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37512() As String
        Get
            ' R37512 ends its 12-key block. The next key here is R37601.
            Return Resources.GetString("R37512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37601() As String
        Get
            ' R37601 opens the longest unbroken run in this class: 95 keys, ending at R37695.
            Return Resources.GetString("R37601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37602() As String
        Get
            Return Resources.GetString("R37602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37603() As String
        Get
            Return Resources.GetString("R37603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37604() As String
        Get
            Return Resources.GetString("R37604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37605() As String
        Get
            Return Resources.GetString("R37605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37606() As String
        Get
            ' Within this run the name and the key share the same five digits, so
            ' ResourceText37606 reads R37606. The only names here with two digits, ResourceText37
            ' and ResourceText38, read the keys R37 and R38.
            Return Resources.GetString("R37606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37607() As String
        Get
            Return Resources.GetString("R37607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37608() As String
        Get
            Return Resources.GetString("R37608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37609() As String
        Get
            Return Resources.GetString("R37609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37610() As String
        Get
            Return Resources.GetString("R37610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37611() As String
        Get
            Return Resources.GetString("R37611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37612() As String
        Get
            Return Resources.GetString("R37612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37613() As String
        Get
            Return Resources.GetString("R37613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37614() As String
        Get
            Return Resources.GetString("R37614", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37615() As String
        Get
            Return Resources.GetString("R37615", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37616() As String
        Get
            Return Resources.GetString("R37616", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37617() As String
        Get
            Return Resources.GetString("R37617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37618() As String
        Get
            ' The lookup of R37618 gives the same text to every caller in a given culture. The
            ' property is Shared and reads no instance or per-user data.
            Return Resources.GetString("R37618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37619() As String
        Get
            Return Resources.GetString("R37619", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37620() As String
        Get
            Return Resources.GetString("R37620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37621() As String
        Get
            Return Resources.GetString("R37621", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37622() As String
        Get
            Return Resources.GetString("R37622", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37623() As String
        Get
            Return Resources.GetString("R37623", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37624() As String
        Get
            Return Resources.GetString("R37624", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37625() As String
        Get
            Return Resources.GetString("R37625", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37626() As String
        Get
            Return Resources.GetString("R37626", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37627() As String
        Get
            Return Resources.GetString("R37627", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37628() As String
        Get
            Return Resources.GetString("R37628", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37629() As String
        Get
            Return Resources.GetString("R37629", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37630() As String
        Get
            ' A satellite built from an older set of resources may lack R37630 even though the
            ' neutral resources have it. Readers in that culture then see the neutral text with no
            ' error, because fallback fills the gap.
            Return Resources.GetString("R37630", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37631() As String
        Get
            Return Resources.GetString("R37631", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37632() As String
        Get
            Return Resources.GetString("R37632", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37633() As String
        Get
            Return Resources.GetString("R37633", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37634() As String
        Get
            Return Resources.GetString("R37634", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37635() As String
        Get
            Return Resources.GetString("R37635", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37636() As String
        Get
            Return Resources.GetString("R37636", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37637() As String
        Get
            Return Resources.GetString("R37637", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37638() As String
        Get
            Return Resources.GetString("R37638", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37639() As String
        Get
            Return Resources.GetString("R37639", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37640() As String
        Get
            Return Resources.GetString("R37640", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37641() As String
        Get
            Return Resources.GetString("R37641", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37642() As String
        Get
            Return Resources.GetString("R37642", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37643() As String
        Get
            Return Resources.GetString("R37643", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37644() As String
        Get
            Return Resources.GetString("R37644", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37645() As String
        Get
            Return Resources.GetString("R37645", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37646() As String
        Get
            Return Resources.GetString("R37646", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37647() As String
        Get
            Return Resources.GetString("R37647", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37648() As String
        Get
            Return Resources.GetString("R37648", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37649() As String
        Get
            Return Resources.GetString("R37649", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37650() As String
        Get
            Return Resources.GetString("R37650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37651() As String
        Get
            Return Resources.GetString("R37651", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37652() As String
        Get
            Return Resources.GetString("R37652", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37653() As String
        Get
            Return Resources.GetString("R37653", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37654() As String
        Get
            ' A missing key yields Nothing rather than an exception, so a typo in a newly added
            ' literal such as R37654 shows up only as absent text. Reading each new property under
            ' the neutral culture and checking for Nothing catches it.
            Return Resources.GetString("R37654", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37655() As String
        Get
            Return Resources.GetString("R37655", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37656() As String
        Get
            Return Resources.GetString("R37656", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37657() As String
        Get
            Return Resources.GetString("R37657", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37658() As String
        Get
            Return Resources.GetString("R37658", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37659() As String
        Get
            Return Resources.GetString("R37659", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37660() As String
        Get
            Return Resources.GetString("R37660", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37661() As String
        Get
            Return Resources.GetString("R37661", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37662() As String
        Get
            Return Resources.GetString("R37662", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37663() As String
        Get
            Return Resources.GetString("R37663", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37664() As String
        Get
            Return Resources.GetString("R37664", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37665() As String
        Get
            Return Resources.GetString("R37665", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37666() As String
        Get
            ' If the neutral entry for R37666 is removed while satellites keep it, the property
            ' returns text in those cultures and Nothing in all others. The effect of such a
            ' deletion depends on the culture being tested.
            Return Resources.GetString("R37666", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37667() As String
        Get
            Return Resources.GetString("R37667", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37668() As String
        Get
            Return Resources.GetString("R37668", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37669() As String
        Get
            Return Resources.GetString("R37669", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37670() As String
        Get
            Return Resources.GetString("R37670", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37671() As String
        Get
            Return Resources.GetString("R37671", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37672() As String
        Get
            Return Resources.GetString("R37672", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37673() As String
        Get
            Return Resources.GetString("R37673", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37674() As String
        Get
            Return Resources.GetString("R37674", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37675() As String
        Get
            Return Resources.GetString("R37675", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37676() As String
        Get
            Return Resources.GetString("R37676", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37677() As String
        Get
            Return Resources.GetString("R37677", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37678() As String
        Get
            ' The getter neither logs nor reports a failed lookup. A Nothing for R37678 reaches
            ' the caller silently, so any reporting of absent text has to happen at the call site.
            Return Resources.GetString("R37678", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37679() As String
        Get
            Return Resources.GetString("R37679", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37680() As String
        Get
            Return Resources.GetString("R37680", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37681() As String
        Get
            Return Resources.GetString("R37681", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37682() As String
        Get
            Return Resources.GetString("R37682", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37683() As String
        Get
            Return Resources.GetString("R37683", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37684() As String
        Get
            Return Resources.GetString("R37684", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37685() As String
        Get
            Return Resources.GetString("R37685", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37686() As String
        Get
            Return Resources.GetString("R37686", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37687() As String
        Get
            Return Resources.GetString("R37687", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37688() As String
        Get
            Return Resources.GetString("R37688", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37689() As String
        Get
            Return Resources.GetString("R37689", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37690() As String
        Get
            ' A read of R37690 made while _resourceCulture is still Nothing follows the thread's
            ' UI culture. Its text may then be in a different language from reads made after the
            ' field is assigned.
            Return Resources.GetString("R37690", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37691() As String
        Get
            Return Resources.GetString("R37691", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37692() As String
        Get
            Return Resources.GetString("R37692", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37693() As String
        Get
            Return Resources.GetString("R37693", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37694() As String
        Get
            Return Resources.GetString("R37694", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37695() As String
        Get
            ' R37695 ends the 95-key run. R37696 through R37700 have no property, and the next key
            ' is R37701.
            Return Resources.GetString("R37695", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37701() As String
        Get
            ' R37701 through R37719 are 19 consecutive keys.
            Return Resources.GetString("R37701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37702() As String
        Get
            Return Resources.GetString("R37702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37703() As String
        Get
            Return Resources.GetString("R37703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37704() As String
        Get
            Return Resources.GetString("R37704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37705() As String
        Get
            Return Resources.GetString("R37705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37706() As String
        Get
            Return Resources.GetString("R37706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37707() As String
        Get
            Return Resources.GetString("R37707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37708() As String
        Get
            Return Resources.GetString("R37708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37709() As String
        Get
            Return Resources.GetString("R37709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37710() As String
        Get
            Return Resources.GetString("R37710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37711() As String
        Get
            Return Resources.GetString("R37711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37712() As String
        Get
            Return Resources.GetString("R37712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37713() As String
        Get
            Return Resources.GetString("R37713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37714() As String
        Get
            Return Resources.GetString("R37714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37715() As String
        Get
            ' This property and ResourceText37716 below are separate members with separate keys.
            ' Swapping their two literals would compile without complaint and exchange their texts
            ' for every caller.
            Return Resources.GetString("R37715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37716() As String
        Get
            Return Resources.GetString("R37716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37717() As String
        Get
            Return Resources.GetString("R37717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37718() As String
        Get
            Return Resources.GetString("R37718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37719() As String
        Get
            ' R37719 ends its 19-key block. The next key here is R37800.
            Return Resources.GetString("R37719", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37800() As String
        Get
            ' R37800 through R37808 are nine consecutive keys.
            Return Resources.GetString("R37800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37801() As String
        Get
            Return Resources.GetString("R37801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37802() As String
        Get
            Return Resources.GetString("R37802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37803() As String
        Get
            Return Resources.GetString("R37803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37804() As String
        Get
            Return Resources.GetString("R37804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37805() As String
        Get
            ' The culture is not validated here. Whatever CultureInfo _resourceCulture holds is
            ' passed through, and an unusual culture simply falls back along its parent chain to
            ' the neutral resources for R37805.
            Return Resources.GetString("R37805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37806() As String
        Get
            Return Resources.GetString("R37806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37807() As String
        Get
            Return Resources.GetString("R37807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37808() As String
        Get
            ' R37808 ends its nine-key block. The next key here is R37900.
            Return Resources.GetString("R37808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37900() As String
        Get
            ' R37900 starts an eight-key block ending at R37907, the last of the R37 keys in this
            ' class.
            Return Resources.GetString("R37900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37901() As String
        Get
            Return Resources.GetString("R37901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37902() As String
        Get
            Return Resources.GetString("R37902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37903() As String
        Get
            Return Resources.GetString("R37903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37904() As String
        Get
            ' Two texts, such as those of R37904 and R37905, can compare equal with = in one
            ' culture and unequal in another, because translations need not keep distinct wording
            ' distinct.
            Return Resources.GetString("R37904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37905() As String
        Get
            Return Resources.GetString("R37905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37906() As String
        Get
            Return Resources.GetString("R37906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText37907() As String
        Get
            ' R37907 is the last R37 key here. In text order the next key in this class is R38.
            Return Resources.GetString("R37907", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R38" follows the same text ordering as "R37": it sorts after "R37907" and before "R38100".
    ''' It is a key of its own, not the start of the R38xxx range, and may hold unrelated text.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText38() As String
        Get
            ' ResourceManager gives a short key no special meaning. R38 is read with
            ' _resourceCulture and the same fallback as every longer key.
            Return Resources.GetString("R38", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38100() As String
        Get
            ' R38100 together with R38102 through R38128 gives 28 properties. No property reads
            ' R38101.
            Return Resources.GetString("R38100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38102() As String
        Get
            ' A key R3800 would sort after R38 and before R38100, because its fifth character, 0,
            ' comes before 1. Text order would place its property between those two.
            Return Resources.GetString("R38102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38103() As String
        Get
            Return Resources.GetString("R38103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38104() As String
        Get
            Return Resources.GetString("R38104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38105() As String
        Get
            Return Resources.GetString("R38105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38106() As String
        Get
            Return Resources.GetString("R38106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38107() As String
        Get
            Return Resources.GetString("R38107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38108() As String
        Get
            ' ResourceManager treats R38108 as an opaque name. It does not parse the digits or
            ' group keys by range, so the blocks seen in this class exist only in the naming.
            Return Resources.GetString("R38108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38109() As String
        Get
            Return Resources.GetString("R38109", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38110() As String
        Get
            Return Resources.GetString("R38110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38111() As String
        Get
            Return Resources.GetString("R38111", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38112() As String
        Get
            Return Resources.GetString("R38112", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38113() As String
        Get
            Return Resources.GetString("R38113", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38114() As String
        Get
            Return Resources.GetString("R38114", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38115() As String
        Get
            ' Text for R38115 can come from the satellite for the chosen culture, from a parent
            ' culture's satellite, or from the neutral resources. The value of _resourceCulture at
            ' read time shows which chain was searched.
            Return Resources.GetString("R38115", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38116() As String
        Get
            Return Resources.GetString("R38116", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38117() As String
        Get
            Return Resources.GetString("R38117", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38118() As String
        Get
            Return Resources.GetString("R38118", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38119() As String
        Get
            Return Resources.GetString("R38119", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38120() As String
        Get
            Return Resources.GetString("R38120", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38121() As String
        Get
            Return Resources.GetString("R38121", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38122() As String
        Get
            ' The value for R38122 is the whole stored string. Any splitting or parsing, for
            ' instance on a separator, is left to the caller and must work for every translation.
            Return Resources.GetString("R38122", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38123() As String
        Get
            Return Resources.GetString("R38123", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38124() As String
        Get
            Return Resources.GetString("R38124", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38125() As String
        Get
            Return Resources.GetString("R38125", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38126() As String
        Get
            Return Resources.GetString("R38126", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38127() As String
        Get
            Return Resources.GetString("R38127", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38128() As String
        Get
            ' R38128 ends the 27-key run from R38102. The next key here is R38200.
            Return Resources.GetString("R38128", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The R38200 range starts here and R38300 starts further down. Every property in these ranges
    ''' uses the same _resourceCulture, so a culture change reaches them all together.
    ''' </summary>
    Friend Shared ReadOnly Property ResourceText38200() As String
        Get
            ' R38200 through R38212 are 13 consecutive keys.
            Return Resources.GetString("R38200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38201() As String
        Get
            Return Resources.GetString("R38201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38202() As String
        Get
            Return Resources.GetString("R38202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38203() As String
        Get
            Return Resources.GetString("R38203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38204() As String
        Get
            Return Resources.GetString("R38204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38205() As String
        Get
            Return Resources.GetString("R38205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38206() As String
        Get
            Return Resources.GetString("R38206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38207() As String
        Get
            Return Resources.GetString("R38207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38208() As String
        Get
            Return Resources.GetString("R38208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38209() As String
        Get
            Return Resources.GetString("R38209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38210() As String
        Get
            Return Resources.GetString("R38210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38211() As String
        Get
            Return Resources.GetString("R38211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38212() As String
        Get
            ' R38212 ends its 13-key block. The next key here is R38300.
            Return Resources.GetString("R38212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38300() As String
        Get
            ' R38300 opens the final block, 16 consecutive keys ending at R38315.
            Return Resources.GetString("R38300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38301() As String
        Get
            Return Resources.GetString("R38301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38302() As String
        Get
            Return Resources.GetString("R38302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38303() As String
        Get
            Return Resources.GetString("R38303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38304() As String
        Get
            Return Resources.GetString("R38304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38305() As String
        Get
            ' Each getter makes one GetString call and does nothing else. The cost and the ways
            ' ResourceText38305 can fail are those of that single call.
            Return Resources.GetString("R38305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38306() As String
        Get
            Return Resources.GetString("R38306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38307() As String
        Get
            Return Resources.GetString("R38307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38308() As String
        Get
            Return Resources.GetString("R38308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38309() As String
        Get
            Return Resources.GetString("R38309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38310() As String
        Get
            Return Resources.GetString("R38310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38311() As String
        Get
            Return Resources.GetString("R38311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38312() As String
        Get
            Return Resources.GetString("R38312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38313() As String
        Get
            Return Resources.GetString("R38313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38314() As String
        Get
            Return Resources.GetString("R38314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ResourceText38315() As String
        Get
            ' R38315 is the last key in text order here. A new R38316 would go after it, and a key
            ' such as R38301a would sort between R38301 and R38302.
            Return Resources.GetString("R38315", _resourceCulture)
        End Get
    End Property

End Class
