Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Returns the text stored under key R60901, fetched through Resources.GetString with the
    ''' culture held in _resourceCulture. Both names are used from a Shared getter, so neither can
    ''' be an instance member, and no ResourceStrings object is needed to call it. The property has
    ''' no setter, so callers can only read. The getter keeps nothing between calls, so each read
    ''' repeats the lookup.
    ''' </summary>
    Friend Shared ReadOnly Property Message60901() As String
        Get
            ' The key is a quoted literal, so the compiler never checks it against the resource
            ' names. Renaming the property leaves this lookup unchanged. A typo in the literal
            ' silently changes which entry is read and still builds.
            Return Resources.GetString("R60901", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Begins the run of keys R60902 through R60947, each one greater than the last. Every getter
    ''' in the run differs from its neighbours only in the digits of its name and of its key, and
    ''' those digits are the same after the Message and R prefixes.
    ''' </summary>
    Friend Shared ReadOnly Property Message60902() As String
        Get
            ' _resourceCulture is read on every call rather than captured once. A later change to
            ' that field therefore shows up on the next read of this or any sibling property, with
            ' no reset step in this class.
            Return Resources.GetString("R60902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60903() As String
        Get
            Return Resources.GetString("R60903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60904() As String
        Get
            Return Resources.GetString("R60904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60905() As String
        Get
            Return Resources.GetString("R60905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60906() As String
        Get
            Return Resources.GetString("R60906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60907() As String
        Get
            Return Resources.GetString("R60907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60908() As String
        Get
            Return Resources.GetString("R60908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60909() As String
        Get
            Return Resources.GetString("R60909", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Nothing derives the key from the property name, so the two must be kept in step by hand.
    ''' Message60910 reads R60910, and a new getter copied from this one needs both its name and its
    ''' literal edited.
    ''' </summary>
    Friend Shared ReadOnly Property Message60910() As String
        Get
            ' This getter, like the others, only reads Resources and _resourceCulture and writes
            ' no field of its own. Any state a lookup changes lies in those objects, not here.
            Return Resources.GetString("R60910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60911() As String
        Get
            Return Resources.GetString("R60911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60912() As String
        Get
            Return Resources.GetString("R60912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60913() As String
        Get
            Return Resources.GetString("R60913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60914() As String
        Get
            Return Resources.GetString("R60914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60915() As String
        Get
            Return Resources.GetString("R60915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60916() As String
        Get
            Return Resources.GetString("R60916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60917() As String
        Get
            Return Resources.GetString("R60917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60918() As String
        Get
            Return Resources.GetString("R60918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60919() As String
        Get
            Return Resources.GetString("R60919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60920() As String
        Get
            Return Resources.GetString("R60920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60921() As String
        Get
            Return Resources.GetString("R60921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60922() As String
        Get
            Return Resources.GetString("R60922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60923() As String
        Get
            Return Resources.GetString("R60923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60924() As String
        Get
            Return Resources.GetString("R60924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60925() As String
        Get
            Return Resources.GetString("R60925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60926() As String
        Get
            Return Resources.GetString("R60926", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60927() As String
        Get
            Return Resources.GetString("R60927", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60928() As String
        Get
            Return Resources.GetString("R60928", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60929() As String
        Get
            Return Resources.GetString("R60929", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60930() As String
        Get
            Return Resources.GetString("R60930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60931() As String
        Get
            Return Resources.GetString("R60931", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60932() As String
        Get
            Return Resources.GetString("R60932", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60933() As String
        Get
            Return Resources.GetString("R60933", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60934() As String
        Get
            Return Resources.GetString("R60934", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60935() As String
        Get
            Return Resources.GetString("R60935", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60936() As String
        Get
            Return Resources.GetString("R60936", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60937() As String
        Get
            Return Resources.GetString("R60937", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60938() As String
        Get
            Return Resources.GetString("R60938", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60939() As String
        Get
            Return Resources.GetString("R60939", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60940() As String
        Get
            Return Resources.GetString("R60940", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60941() As String
        Get
            Return Resources.GetString("R60941", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60942() As String
        Get
            Return Resources.GetString("R60942", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60943() As String
        Get
            Return Resources.GetString("R60943", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60944() As String
        Get
            Return Resources.GetString("R60944", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60945() As String
        Get
            Return Resources.GetString("R60945", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message60946() As String
        Get
            Return Resources.GetString("R60946", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Last of the 47 getters with the R609 prefix, R60901 to R60947. The next getter is not R60948
    ''' but Message61, because the getters are laid out in character order of their keys, not in
    ''' numeric order.
    ''' </summary>
    Friend Shared ReadOnly Property Message60947() As String
        Get
            Return Resources.GetString("R60947", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message61 sits between Message60947 and Message61001 because the keys sort character by
    ''' character. R60947 differs from R61 at the third character, where 0 is less than 1. R61 is a
    ''' prefix of R61001, and a prefix sorts before the longer string. Keeping this order tells a
    ''' maintainer where a new key belongs.
    ''' </summary>
    Friend Shared ReadOnly Property Message61() As String
        Get
            ' The short key R61 is a separate entry from R61001 and the other keys that start with
            ' the same digits. Sharing a prefix creates no link between their lookups.
            Return Resources.GetString("R61", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Starts the thirteen getters R61001 to R61013. Their suffixes begin at 01 rather than 00, and
    ''' the run ends at R61013 before the keys move to the R611 prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Message61001() As String
        Get
            Return Resources.GetString("R61001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61002() As String
        Get
            Return Resources.GetString("R61002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61003() As String
        Get
            Return Resources.GetString("R61003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61004() As String
        Get
            Return Resources.GetString("R61004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61005() As String
        Get
            Return Resources.GetString("R61005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61006() As String
        Get
            Return Resources.GetString("R61006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61007() As String
        Get
            Return Resources.GetString("R61007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61008() As String
        Get
            Return Resources.GetString("R61008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61009() As String
        Get
            Return Resources.GetString("R61009", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From R61010 the two-digit suffix passes 09. Every key in the run has the same length, so
    ''' R61010 still follows R61009 in character order exactly as it does numerically.
    ''' </summary>
    Friend Shared ReadOnly Property Message61010() As String
        Get
            Return Resources.GetString("R61010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61011() As String
        Get
            Return Resources.GetString("R61011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61012() As String
        Get
            Return Resources.GetString("R61012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61013() As String
        Get
            Return Resources.GetString("R61013", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R61101 to R61104 form a run of four getters that, like the R610 run before it, starts its
    ''' suffix at 01.
    ''' </summary>
    Friend Shared ReadOnly Property Message61101() As String
        Get
            Return Resources.GetString("R61101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61102() As String
        Get
            Return Resources.GetString("R61102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61103() As String
        Get
            Return Resources.GetString("R61103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61104() As String
        Get
            Return Resources.GetString("R61104", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From here most runs start at 00. R61200 to R61209 is ten getters, with the suffix running 00
    ''' through 09 under the R612 prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Message61200() As String
        Get
            Return Resources.GetString("R61200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61201() As String
        Get
            Return Resources.GetString("R61201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61202() As String
        Get
            Return Resources.GetString("R61202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61203() As String
        Get
            Return Resources.GetString("R61203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61204() As String
        Get
            Return Resources.GetString("R61204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61205() As String
        Get
            Return Resources.GetString("R61205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61206() As String
        Get
            Return Resources.GetString("R61206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61207() As String
        Get
            Return Resources.GetString("R61207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61208() As String
        Get
            Return Resources.GetString("R61208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61209() As String
        Get
            Return Resources.GetString("R61209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R61300 through R61308 are nine getters of the same shape. Within a run all keys have five
    ''' digits, so their character order and numeric order agree.
    ''' </summary>
    Friend Shared ReadOnly Property Message61300() As String
        Get
            Return Resources.GetString("R61300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61301() As String
        Get
            Return Resources.GetString("R61301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61302() As String
        Get
            Return Resources.GetString("R61302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61303() As String
        Get
            Return Resources.GetString("R61303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61304() As String
        Get
            Return Resources.GetString("R61304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61305() As String
        Get
            Return Resources.GetString("R61305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61306() As String
        Get
            Return Resources.GetString("R61306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61307() As String
        Get
            Return Resources.GetString("R61307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61308() As String
        Get
            Return Resources.GetString("R61308", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Only three getters, R61400 to R61402, share the R614 prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Message61400() As String
        Get
            Return Resources.GetString("R61400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61401() As String
        Get
            Return Resources.GetString("R61401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61402() As String
        Get
            Return Resources.GetString("R61402", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R61500 to R61513 are fourteen getters. The suffix again crosses from 09 to 10 without
    ''' breaking the order, because the key length stays fixed.
    ''' </summary>
    Friend Shared ReadOnly Property Message61500() As String
        Get
            Return Resources.GetString("R61500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61501() As String
        Get
            Return Resources.GetString("R61501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61502() As String
        Get
            Return Resources.GetString("R61502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61503() As String
        Get
            Return Resources.GetString("R61503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61504() As String
        Get
            Return Resources.GetString("R61504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61505() As String
        Get
            Return Resources.GetString("R61505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61506() As String
        Get
            Return Resources.GetString("R61506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61507() As String
        Get
            Return Resources.GetString("R61507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61508() As String
        Get
            Return Resources.GetString("R61508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61509() As String
        Get
            Return Resources.GetString("R61509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61510() As String
        Get
            Return Resources.GetString("R61510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61511() As String
        Get
            Return Resources.GetString("R61511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61512() As String
        Get
            Return Resources.GetString("R61512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61513() As String
        Get
            Return Resources.GetString("R61513", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R61600 to R61616 are seventeen getters, one fewer than the R618 run that follows two runs
    ''' later.
    ''' </summary>
    Friend Shared ReadOnly Property Message61600() As String
        Get
            Return Resources.GetString("R61600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61601() As String
        Get
            Return Resources.GetString("R61601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61602() As String
        Get
            Return Resources.GetString("R61602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61603() As String
        Get
            Return Resources.GetString("R61603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61604() As String
        Get
            Return Resources.GetString("R61604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61605() As String
        Get
            Return Resources.GetString("R61605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61606() As String
        Get
            Return Resources.GetString("R61606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61607() As String
        Get
            Return Resources.GetString("R61607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61608() As String
        Get
            Return Resources.GetString("R61608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61609() As String
        Get
            Return Resources.GetString("R61609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61610() As String
        Get
            Return Resources.GetString("R61610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61611() As String
        Get
            Return Resources.GetString("R61611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61612() As String
        Get
            Return Resources.GetString("R61612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61613() As String
        Get
            Return Resources.GetString("R61613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61614() As String
        Get
            Return Resources.GetString("R61614", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61615() As String
        Get
            Return Resources.GetString("R61615", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61616() As String
        Get
            Return Resources.GetString("R61616", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R61700 to R61715 are sixteen getters, each reading the key that matches its name digit for
    ''' digit.
    ''' </summary>
    Friend Shared ReadOnly Property Message61700() As String
        Get
            Return Resources.GetString("R61700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61701() As String
        Get
            Return Resources.GetString("R61701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61702() As String
        Get
            Return Resources.GetString("R61702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61703() As String
        Get
            Return Resources.GetString("R61703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61704() As String
        Get
            Return Resources.GetString("R61704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61705() As String
        Get
            Return Resources.GetString("R61705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61706() As String
        Get
            Return Resources.GetString("R61706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61707() As String
        Get
            Return Resources.GetString("R61707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61708() As String
        Get
            Return Resources.GetString("R61708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61709() As String
        Get
            Return Resources.GetString("R61709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61710() As String
        Get
            Return Resources.GetString("R61710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61711() As String
        Get
            Return Resources.GetString("R61711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61712() As String
        Get
            Return Resources.GetString("R61712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61713() As String
        Get
            Return Resources.GetString("R61713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61714() As String
        Get
            Return Resources.GetString("R61714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61715() As String
        Get
            Return Resources.GetString("R61715", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R61800 to R61817 is the longest run under R61, at eighteen getters.
    ''' </summary>
    Friend Shared ReadOnly Property Message61800() As String
        Get
            Return Resources.GetString("R61800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61801() As String
        Get
            Return Resources.GetString("R61801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61802() As String
        Get
            Return Resources.GetString("R61802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61803() As String
        Get
            Return Resources.GetString("R61803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61804() As String
        Get
            Return Resources.GetString("R61804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61805() As String
        Get
            Return Resources.GetString("R61805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61806() As String
        Get
            Return Resources.GetString("R61806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61807() As String
        Get
            Return Resources.GetString("R61807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61808() As String
        Get
            Return Resources.GetString("R61808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61809() As String
        Get
            Return Resources.GetString("R61809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61810() As String
        Get
            Return Resources.GetString("R61810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61811() As String
        Get
            Return Resources.GetString("R61811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61812() As String
        Get
            Return Resources.GetString("R61812", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61813() As String
        Get
            Return Resources.GetString("R61813", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61814() As String
        Get
            Return Resources.GetString("R61814", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61815() As String
        Get
            Return Resources.GetString("R61815", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61816() As String
        Get
            Return Resources.GetString("R61816", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Last of the R618 getters. The next getter moves to the R619 prefix and starts again at 00.
    ''' </summary>
    Friend Shared ReadOnly Property Message61817() As String
        Get
            Return Resources.GetString("R61817", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R61900 to R61903 close the keys that start with R61. The following getter, Message62, again
    ''' puts a short key ahead of its five-digit relatives.
    ''' </summary>
    Friend Shared ReadOnly Property Message61900() As String
        Get
            Return Resources.GetString("R61900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61901() As String
        Get
            Return Resources.GetString("R61901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61902() As String
        Get
            Return Resources.GetString("R61902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message61903() As String
        Get
            Return Resources.GetString("R61903", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R62 is read the same way as the longer keys. It comes before R62000 because a prefix sorts
    ''' ahead of any string that extends it.
    ''' </summary>
    Friend Shared ReadOnly Property Message62() As String
        Get
            Return Resources.GetString("R62", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R62000 is the only key here with the R620 prefix. R62100 and R62101, which follow, are the
    ''' only pair under R621.
    ''' </summary>
    Friend Shared ReadOnly Property Message62000() As String
        Get
            Return Resources.GetString("R62000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62100() As String
        Get
            Return Resources.GetString("R62100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62101() As String
        Get
            Return Resources.GetString("R62101", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R62200 to R62203 are four getters under the R622 prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Message62200() As String
        Get
            Return Resources.GetString("R62200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62201() As String
        Get
            Return Resources.GetString("R62201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62202() As String
        Get
            Return Resources.GetString("R62202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62203() As String
        Get
            Return Resources.GetString("R62203", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R62300 stands alone under its prefix. The following getter moves on to R62600.
    ''' </summary>
    Friend Shared ReadOnly Property Message62300() As String
        Get
            Return Resources.GetString("R62300", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R62600 to R62605 are six getters in unbroken sequence.
    ''' </summary>
    Friend Shared ReadOnly Property Message62600() As String
        Get
            Return Resources.GetString("R62600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62601() As String
        Get
            Return Resources.GetString("R62601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62602() As String
        Get
            Return Resources.GetString("R62602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62603() As String
        Get
            Return Resources.GetString("R62603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62604() As String
        Get
            Return Resources.GetString("R62604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62605() As String
        Get
            Return Resources.GetString("R62605", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R62801 to R62810 are ten getters. Like the R610 and R611 runs, this one starts its suffix at
    ''' 01.
    ''' </summary>
    Friend Shared ReadOnly Property Message62801() As String
        Get
            Return Resources.GetString("R62801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62802() As String
        Get
            Return Resources.GetString("R62802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62803() As String
        Get
            Return Resources.GetString("R62803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62804() As String
        Get
            Return Resources.GetString("R62804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62805() As String
        Get
            Return Resources.GetString("R62805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62806() As String
        Get
            Return Resources.GetString("R62806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62807() As String
        Get
            Return Resources.GetString("R62807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62808() As String
        Get
            Return Resources.GetString("R62808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62809() As String
        Get
            Return Resources.GetString("R62809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62810() As String
        Get
            Return Resources.GetString("R62810", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R62900 to R62906 are seven getters, the last keys that start with R62.
    ''' </summary>
    Friend Shared ReadOnly Property Message62900() As String
        Get
            Return Resources.GetString("R62900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62901() As String
        Get
            Return Resources.GetString("R62901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62902() As String
        Get
            Return Resources.GetString("R62902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62903() As String
        Get
            Return Resources.GetString("R62903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62904() As String
        Get
            Return Resources.GetString("R62904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62905() As String
        Get
            Return Resources.GetString("R62905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message62906() As String
        Get
            Return Resources.GetString("R62906", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R63 heads the keys that start with those digits and sorts before R6304, because R63 is a
    ''' prefix of R6304.
    ''' </summary>
    Friend Shared ReadOnly Property Message63() As String
        Get
            Return Resources.GetString("R63", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R6304 to R6309 are six keys with four digits, unlike the five-digit R631 keys after them.
    ''' They sort first because at the fourth character 0 is less than 1.
    ''' </summary>
    Friend Shared ReadOnly Property Message6304() As String
        Get
            Return Resources.GetString("R6304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6305() As String
        Get
            Return Resources.GetString("R6305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6306() As String
        Get
            Return Resources.GetString("R6306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6307() As String
        Get
            Return Resources.GetString("R6307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6308() As String
        Get
            Return Resources.GetString("R6308", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Last of the four-digit R630 keys. The next getter, R63100, has a five-digit key that starts
    ''' with R631.
    ''' </summary>
    Friend Shared ReadOnly Property Message6309() As String
        Get
            Return Resources.GetString("R6309", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R63100 to R63111 are twelve getters. The suffix crosses from 09 to 10 at fixed length, so
    ''' character order still matches numeric order.
    ''' </summary>
    Friend Shared ReadOnly Property Message63100() As String
        Get
            Return Resources.GetString("R63100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63101() As String
        Get
            Return Resources.GetString("R63101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63102() As String
        Get
            Return Resources.GetString("R63102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63103() As String
        Get
            Return Resources.GetString("R63103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63104() As String
        Get
            Return Resources.GetString("R63104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63105() As String
        Get
            Return Resources.GetString("R63105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63106() As String
        Get
            Return Resources.GetString("R63106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63107() As String
        Get
            Return Resources.GetString("R63107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63108() As String
        Get
            Return Resources.GetString("R63108", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63109() As String
        Get
            Return Resources.GetString("R63109", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63110() As String
        Get
            Return Resources.GetString("R63110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63111() As String
        Get
            Return Resources.GetString("R63111", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R63200 to R63209 are ten getters with suffixes 00 through 09.
    ''' </summary>
    Friend Shared ReadOnly Property Message63200() As String
        Get
            Return Resources.GetString("R63200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63201() As String
        Get
            Return Resources.GetString("R63201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63202() As String
        Get
            Return Resources.GetString("R63202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63203() As String
        Get
            Return Resources.GetString("R63203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63204() As String
        Get
            Return Resources.GetString("R63204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63205() As String
        Get
            Return Resources.GetString("R63205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63206() As String
        Get
            Return Resources.GetString("R63206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63207() As String
        Get
            Return Resources.GetString("R63207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63208() As String
        Get
            Return Resources.GetString("R63208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63209() As String
        Get
            Return Resources.GetString("R63209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R63300 to R63307 are eight getters under the R633 prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Message63300() As String
        Get
            Return Resources.GetString("R63300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63301() As String
        Get
            Return Resources.GetString("R63301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63302() As String
        Get
            Return Resources.GetString("R63302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63303() As String
        Get
            Return Resources.GetString("R63303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63304() As String
        Get
            Return Resources.GetString("R63304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63305() As String
        Get
            Return Resources.GetString("R63305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63306() As String
        Get
            Return Resources.GetString("R63306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63307() As String
        Get
            Return Resources.GetString("R63307", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R63400 to R63402 are three getters and close the keys that start with R63.
    ''' </summary>
    Friend Shared ReadOnly Property Message63400() As String
        Get
            Return Resources.GetString("R63400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63401() As String
        Get
            Return Resources.GetString("R63401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message63402() As String
        Get
            Return Resources.GetString("R63402", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R64 stands alone, as does R65 below it. No longer key in this class starts with either pair
    ''' of digits.
    ''' </summary>
    Friend Shared ReadOnly Property Message64() As String
        Get
            Return Resources.GetString("R64", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message65() As String
        Get
            Return Resources.GetString("R65", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R66 comes before R661 and R664 to R669 because it is their common prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Message66() As String
        Get
            Return Resources.GetString("R66", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message661() As String
        Get
            Return Resources.GetString("R661", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R664 to R669 are six getters with three-digit keys in unbroken sequence after R661.
    ''' </summary>
    Friend Shared ReadOnly Property Message664() As String
        Get
            Return Resources.GetString("R664", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message665() As String
        Get
            Return Resources.GetString("R665", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message666() As String
        Get
            Return Resources.GetString("R666", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message667() As String
        Get
            Return Resources.GetString("R667", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message668() As String
        Get
            Return Resources.GetString("R668", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message669() As String
        Get
            Return Resources.GetString("R669", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R67 opens the most interleaved stretch in the class, where keys with three and four digits
    ''' alternate.
    ''' </summary>
    Friend Shared ReadOnly Property Message67() As String
        Get
            Return Resources.GetString("R67", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R670 precedes R6701 because R670 is a prefix of R6701.
    ''' </summary>
    Friend Shared ReadOnly Property Message670() As String
        Get
            Return Resources.GetString("R670", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R6701 to R6709 sit between R670 and R671 even though 6701 is numerically far greater than
    ''' 671. At the fourth character, 0 in R6701 is less than 1 in R671, so character order puts all
    ''' nine of these getters here.
    ''' </summary>
    Friend Shared ReadOnly Property Message6701() As String
        Get
            Return Resources.GetString("R6701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6702() As String
        Get
            Return Resources.GetString("R6702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6703() As String
        Get
            Return Resources.GetString("R6703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6704() As String
        Get
            Return Resources.GetString("R6704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6705() As String
        Get
            Return Resources.GetString("R6705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6706() As String
        Get
            Return Resources.GetString("R6706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6707() As String
        Get
            Return Resources.GetString("R6707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6708() As String
        Get
            Return Resources.GetString("R6708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6709() As String
        Get
            Return Resources.GetString("R6709", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R671 follows R6709 and precedes R6710. It is a prefix of R6710, and at the fourth character
    ''' its 1 is greater than the 0 in R6709.
    ''' </summary>
    Friend Shared ReadOnly Property Message671() As String
        Get
            Return Resources.GetString("R671", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R6710 to R6717 are eight getters. After them the three-digit keys resume with R672, which
    ''' comes after R6717 because at the fourth character 2 is greater than 1.
    ''' </summary>
    Friend Shared ReadOnly Property Message6710() As String
        Get
            Return Resources.GetString("R6710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6711() As String
        Get
            Return Resources.GetString("R6711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6712() As String
        Get
            Return Resources.GetString("R6712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6713() As String
        Get
            Return Resources.GetString("R6713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6714() As String
        Get
            Return Resources.GetString("R6714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6715() As String
        Get
            Return Resources.GetString("R6715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6716() As String
        Get
            Return Resources.GetString("R6716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message6717() As String
        Get
            Return Resources.GetString("R6717", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R672 to R679 are eight getters with three-digit keys. None of them has a four-digit key
    ''' between it and the next.
    ''' </summary>
    Friend Shared ReadOnly Property Message672() As String
        Get
            Return Resources.GetString("R672", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message673() As String
        Get
            Return Resources.GetString("R673", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message674() As String
        Get
            Return Resources.GetString("R674", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message675() As String
        Get
            Return Resources.GetString("R675", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message676() As String
        Get
            Return Resources.GetString("R676", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message677() As String
        Get
            Return Resources.GetString("R677", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message678() As String
        Get
            Return Resources.GetString("R678", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message679() As String
        Get
            Return Resources.GetString("R679", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R68 is followed by R680 to R689, ten three-digit keys in plain sequence, with no longer keys
    ''' woven in.
    ''' </summary>
    Friend Shared ReadOnly Property Message68() As String
        Get
            Return Resources.GetString("R68", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message680() As String
        Get
            Return Resources.GetString("R680", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message681() As String
        Get
            Return Resources.GetString("R681", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message682() As String
        Get
            Return Resources.GetString("R682", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message683() As String
        Get
            Return Resources.GetString("R683", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message684() As String
        Get
            Return Resources.GetString("R684", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message685() As String
        Get
            Return Resources.GetString("R685", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message686() As String
        Get
            Return Resources.GetString("R686", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message687() As String
        Get
            Return Resources.GetString("R687", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message688() As String
        Get
            Return Resources.GetString("R688", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message689() As String
        Get
            Return Resources.GetString("R689", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R69 is followed by R690 to R695, and then the five-digit keys that extend R695.
    ''' </summary>
    Friend Shared ReadOnly Property Message69() As String
        Get
            Return Resources.GetString("R69", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message690() As String
        Get
            Return Resources.GetString("R690", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message691() As String
        Get
            Return Resources.GetString("R691", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message692() As String
        Get
            Return Resources.GetString("R692", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message693() As String
        Get
            Return Resources.GetString("R693", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message694() As String
        Get
            Return Resources.GetString("R694", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message695() As String
        Get
            Return Resources.GetString("R695", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R69501 to R69503 fall between R695 and R696. R695 is their prefix, and at the fourth
    ''' character 5 in R69501 is less than 6 in R696.
    ''' </summary>
    Friend Shared ReadOnly Property Message69501() As String
        Get
            Return Resources.GetString("R69501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message69502() As String
        Get
            Return Resources.GetString("R69502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message69503() As String
        Get
            Return Resources.GetString("R69503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message696() As String
        Get
            Return Resources.GetString("R696", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message697() As String
        Get
            Return Resources.GetString("R697", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message7 comes after Message697 because at the second character of the key 7 is greater than
    ''' 6. Every key that starts with R6 therefore precedes it, whatever its length.
    ''' </summary>
    Friend Shared ReadOnly Property Message7() As String
        Get
            ' R7 is only two characters long, the shortest key form used here alongside R8 and R9.
            Return Resources.GetString("R7", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R70 precedes R70000 by the same prefix rule as R61 and R62.
    ''' </summary>
    Friend Shared ReadOnly Property Message70() As String
        Get
            Return Resources.GetString("R70", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R70000 to R70006 are seven getters under the R700 prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Message70000() As String
        Get
            Return Resources.GetString("R70000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70001() As String
        Get
            Return Resources.GetString("R70001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70002() As String
        Get
            Return Resources.GetString("R70002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70003() As String
        Get
            Return Resources.GetString("R70003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70004() As String
        Get
            Return Resources.GetString("R70004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70005() As String
        Get
            Return Resources.GetString("R70005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70006() As String
        Get
            Return Resources.GetString("R70006", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R70200 and R70201 are the only pair under R702. The getter after them reads R70300, the only
    ''' key under R703.
    ''' </summary>
    Friend Shared ReadOnly Property Message70200() As String
        Get
            Return Resources.GetString("R70200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70201() As String
        Get
            Return Resources.GetString("R70201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70300() As String
        Get
            Return Resources.GetString("R70300", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R70400 to R70407 are eight getters and the last keys that start with R70.
    ''' </summary>
    Friend Shared ReadOnly Property Message70400() As String
        Get
            Return Resources.GetString("R70400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70401() As String
        Get
            Return Resources.GetString("R70401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70402() As String
        Get
            Return Resources.GetString("R70402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70403() As String
        Get
            Return Resources.GetString("R70403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70404() As String
        Get
            Return Resources.GetString("R70404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70405() As String
        Get
            Return Resources.GetString("R70405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70406() As String
        Get
            Return Resources.GetString("R70406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message70407() As String
        Get
            Return Resources.GetString("R70407", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R71 is followed by the three-digit keys R711 to R713, which it prefixes.
    ''' </summary>
    Friend Shared ReadOnly Property Message71() As String
        Get
            Return Resources.GetString("R71", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message711() As String
        Get
            Return Resources.GetString("R711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message712() As String
        Get
            Return Resources.GetString("R712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message713() As String
        Get
            Return Resources.GetString("R713", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R72 stands alone. R73 after it prefixes the four-digit keys R7300 to R7304.
    ''' </summary>
    Friend Shared ReadOnly Property Message72() As String
        Get
            Return Resources.GetString("R72", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message73() As String
        Get
            Return Resources.GetString("R73", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R7300 to R7304 are five getters with four-digit keys. They come before R74 because at the
    ''' second digit 3 is less than 4.
    ''' </summary>
    Friend Shared ReadOnly Property Message7300() As String
        Get
            Return Resources.GetString("R7300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message7301() As String
        Get
            Return Resources.GetString("R7301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message7302() As String
        Get
            Return Resources.GetString("R7302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message7303() As String
        Get
            Return Resources.GetString("R7303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message7304() As String
        Get
            Return Resources.GetString("R7304", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R74 and R75 each stand alone and close the keys that start with R7.
    ''' </summary>
    Friend Shared ReadOnly Property Message74() As String
        Get
            Return Resources.GetString("R74", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message75() As String
        Get
            Return Resources.GetString("R75", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R8 comes after R75 because at the second character 8 is greater than 7. Its only longer
    ''' relative in this class is R8302.
    ''' </summary>
    Friend Shared ReadOnly Property Message8() As String
        Get
            Return Resources.GetString("R8", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message8302() As String
        Get
            Return Resources.GetString("R8302", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R9 prefixes every remaining key: R9105, R9106, and R9600 to R9610.
    ''' </summary>
    Friend Shared ReadOnly Property Message9() As String
        Get
            Return Resources.GetString("R9", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R9105 and R9106 precede the R96 keys because at the third character 1 is less than 6.
    ''' </summary>
    Friend Shared ReadOnly Property Message9105() As String
        Get
            Return Resources.GetString("R9105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9106() As String
        Get
            Return Resources.GetString("R9106", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R9600 to R9610 are eleven getters. All have four-digit keys, so R9610 follows R9609 in both
    ''' character and numeric order.
    ''' </summary>
    Friend Shared ReadOnly Property Message9600() As String
        Get
            Return Resources.GetString("R9600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9601() As String
        Get
            Return Resources.GetString("R9601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9602() As String
        Get
            Return Resources.GetString("R9602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9603() As String
        Get
            Return Resources.GetString("R9603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9604() As String
        Get
            Return Resources.GetString("R9604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9605() As String
        Get
            Return Resources.GetString("R9605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9606() As String
        Get
            Return Resources.GetString("R9606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9607() As String
        Get
            Return Resources.GetString("R9607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9608() As String
        Get
            Return Resources.GetString("R9608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message9609() As String
        Get
            Return Resources.GetString("R9609", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Last getter in the class. Its key, R9610, sorts after every other key here and matches the
    ''' end of the range in the file name. A new key that sorts after it belongs below this getter.
    ''' </summary>
    Friend Shared ReadOnly Property Message9610() As String
        Get
            ' Like every getter above it, this one passes the same _resourceCulture, so all of
            ' these properties follow one culture setting at the moment they are read.
            Return Resources.GetString("R9610", _resourceCulture)
        End Get
    End Property
End Class
