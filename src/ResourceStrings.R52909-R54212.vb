Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Each property is a read-only Shared getter, so callers use it without an instance
    ''' (ResourceStrings.LocalizedText52909). It returns the entry whose key is the letter R
    ''' followed by the property's own digits, looked up through the shared Resources member with
    ''' the shared _resourceCulture. Nothing is cached here: every read does a fresh lookup. A
    ''' change to _resourceCulture therefore affects the very next read of any property. The key and
    ''' the property name must stay in step. If only one of them is edited, the property quietly
    ''' returns a different entry and the compiler cannot catch it.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText52909() As String
        Get
            ' The key is a string literal, so renaming the entry in the resource data breaks this
            ' lookup only at run time. The result is returned as is, with no fallback text and no
            ' trimming or formatting. Any handling of an absent or empty entry belongs to the
            ' caller.
            Return Resources.GetString("R52909", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The same pattern repeats for every property below. Only the digits in the name and in the
    ''' key literal change, and each pair matches.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText52910() As String
        Get
            Return Resources.GetString("R52910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52911() As String
        Get
            Return Resources.GetString("R52911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52912() As String
        Get
            Return Resources.GetString("R52912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52913() As String
        Get
            Return Resources.GetString("R52913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52914() As String
        Get
            Return Resources.GetString("R52914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52915() As String
        Get
            Return Resources.GetString("R52915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52916() As String
        Get
            Return Resources.GetString("R52916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52917() As String
        Get
            Return Resources.GetString("R52917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52918() As String
        Get
            Return Resources.GetString("R52918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52919() As String
        Get
            Return Resources.GetString("R52919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52920() As String
        Get
            Return Resources.GetString("R52920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52921() As String
        Get
            Return Resources.GetString("R52921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52922() As String
        Get
            Return Resources.GetString("R52922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52923() As String
        Get
            Return Resources.GetString("R52923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52924() As String
        Get
            Return Resources.GetString("R52924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52925() As String
        Get
            Return Resources.GetString("R52925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52926() As String
        Get
            Return Resources.GetString("R52926", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52927() As String
        Get
            Return Resources.GetString("R52927", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52928() As String
        Get
            Return Resources.GetString("R52928", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52929() As String
        Get
            Return Resources.GetString("R52929", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52930() As String
        Get
            Return Resources.GetString("R52930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52931() As String
        Get
            Return Resources.GetString("R52931", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52932() As String
        Get
            Return Resources.GetString("R52932", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52933() As String
        Get
            Return Resources.GetString("R52933", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52934() As String
        Get
            Return Resources.GetString("R52934", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52935() As String
        Get
            Return Resources.GetString("R52935", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52936() As String
        Get
            Return Resources.GetString("R52936", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52937() As String
        Get
            Return Resources.GetString("R52937", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52938() As String
        Get
            Return Resources.GetString("R52938", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52939() As String
        Get
            Return Resources.GetString("R52939", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52940() As String
        Get
            Return Resources.GetString("R52940", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52941() As String
        Get
            Return Resources.GetString("R52941", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52942() As String
        Get
            Return Resources.GetString("R52942", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52943() As String
        Get
            Return Resources.GetString("R52943", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52944() As String
        Get
            Return Resources.GetString("R52944", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52945() As String
        Get
            Return Resources.GetString("R52945", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52946() As String
        Get
            Return Resources.GetString("R52946", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52947() As String
        Get
            Return Resources.GetString("R52947", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52948() As String
        Get
            Return Resources.GetString("R52948", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52949() As String
        Get
            Return Resources.GetString("R52949", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52950() As String
        Get
            Return Resources.GetString("R52950", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52951() As String
        Get
            Return Resources.GetString("R52951", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52952() As String
        Get
            Return Resources.GetString("R52952", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52953() As String
        Get
            Return Resources.GetString("R52953", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52954() As String
        Get
            Return Resources.GetString("R52954", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52955() As String
        Get
            Return Resources.GetString("R52955", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52956() As String
        Get
            Return Resources.GetString("R52956", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52957() As String
        Get
            Return Resources.GetString("R52957", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52958() As String
        Get
            Return Resources.GetString("R52958", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52959() As String
        Get
            Return Resources.GetString("R52959", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52960() As String
        Get
            Return Resources.GetString("R52960", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52961() As String
        Get
            Return Resources.GetString("R52961", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52962() As String
        Get
            Return Resources.GetString("R52962", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52963() As String
        Get
            Return Resources.GetString("R52963", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52964() As String
        Get
            Return Resources.GetString("R52964", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52965() As String
        Get
            Return Resources.GetString("R52965", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52966() As String
        Get
            Return Resources.GetString("R52966", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52967() As String
        Get
            Return Resources.GetString("R52967", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52968() As String
        Get
            Return Resources.GetString("R52968", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52969() As String
        Get
            Return Resources.GetString("R52969", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52970() As String
        Get
            Return Resources.GetString("R52970", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52971() As String
        Get
            Return Resources.GetString("R52971", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52972() As String
        Get
            Return Resources.GetString("R52972", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52973() As String
        Get
            Return Resources.GetString("R52973", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52974() As String
        Get
            Return Resources.GetString("R52974", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52975() As String
        Get
            Return Resources.GetString("R52975", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52976() As String
        Get
            Return Resources.GetString("R52976", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52977() As String
        Get
            Return Resources.GetString("R52977", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52978() As String
        Get
            Return Resources.GetString("R52978", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52979() As String
        Get
            Return Resources.GetString("R52979", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52980() As String
        Get
            Return Resources.GetString("R52980", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52981() As String
        Get
            Return Resources.GetString("R52981", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52982() As String
        Get
            Return Resources.GetString("R52982", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52983() As String
        Get
            Return Resources.GetString("R52983", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52984() As String
        Get
            Return Resources.GetString("R52984", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52985() As String
        Get
            Return Resources.GetString("R52985", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52986() As String
        Get
            Return Resources.GetString("R52986", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52987() As String
        Get
            Return Resources.GetString("R52987", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52988() As String
        Get
            Return Resources.GetString("R52988", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52989() As String
        Get
            Return Resources.GetString("R52989", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52990() As String
        Get
            Return Resources.GetString("R52990", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52991() As String
        Get
            Return Resources.GetString("R52991", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52992() As String
        Get
            Return Resources.GetString("R52992", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52993() As String
        Get
            Return Resources.GetString("R52993", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52994() As String
        Get
            Return Resources.GetString("R52994", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52995() As String
        Get
            Return Resources.GetString("R52995", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52996() As String
        Get
            Return Resources.GetString("R52996", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52997() As String
        Get
            Return Resources.GetString("R52997", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52998() As String
        Get
            Return Resources.GetString("R52998", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52999() As String
        Get
            Return Resources.GetString("R52999", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R53 sits between R52999 and R53000 because members are ordered by comparing key strings
    ''' character by character, not by numeric value. Against "R52999", the third character '3' is
    ''' greater than '2', so R53 comes after it. R53 is also a prefix of "R53000", so it comes
    ''' before that key. New members should be inserted by this same string order.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText53() As String
        Get
            Return Resources.GetString("R53", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The five-digit keys resume from here in ascending order. The name and the literal still
    ''' match digit for digit.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText53000() As String
        Get
            Return Resources.GetString("R53000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53001() As String
        Get
            Return Resources.GetString("R53001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53002() As String
        Get
            Return Resources.GetString("R53002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53003() As String
        Get
            Return Resources.GetString("R53003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53004() As String
        Get
            Return Resources.GetString("R53004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53005() As String
        Get
            Return Resources.GetString("R53005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53006() As String
        Get
            Return Resources.GetString("R53006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53007() As String
        Get
            Return Resources.GetString("R53007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53008() As String
        Get
            Return Resources.GetString("R53008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53009() As String
        Get
            Return Resources.GetString("R53009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53010() As String
        Get
            Return Resources.GetString("R53010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53011() As String
        Get
            Return Resources.GetString("R53011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53012() As String
        Get
            Return Resources.GetString("R53012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53013() As String
        Get
            Return Resources.GetString("R53013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53014() As String
        Get
            Return Resources.GetString("R53014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53015() As String
        Get
            Return Resources.GetString("R53015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53016() As String
        Get
            Return Resources.GetString("R53016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53017() As String
        Get
            Return Resources.GetString("R53017", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From R53500 the keys again rise by one per property, up to R53552. Each still reads through
    ''' the same Resources.GetString call with _resourceCulture.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText53500() As String
        Get
            Return Resources.GetString("R53500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53501() As String
        Get
            Return Resources.GetString("R53501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53502() As String
        Get
            Return Resources.GetString("R53502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53503() As String
        Get
            Return Resources.GetString("R53503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53504() As String
        Get
            Return Resources.GetString("R53504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53505() As String
        Get
            Return Resources.GetString("R53505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53506() As String
        Get
            Return Resources.GetString("R53506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53507() As String
        Get
            Return Resources.GetString("R53507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53508() As String
        Get
            Return Resources.GetString("R53508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53509() As String
        Get
            Return Resources.GetString("R53509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53510() As String
        Get
            Return Resources.GetString("R53510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53511() As String
        Get
            Return Resources.GetString("R53511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53512() As String
        Get
            Return Resources.GetString("R53512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53513() As String
        Get
            Return Resources.GetString("R53513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53514() As String
        Get
            Return Resources.GetString("R53514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53515() As String
        Get
            Return Resources.GetString("R53515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53516() As String
        Get
            Return Resources.GetString("R53516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53517() As String
        Get
            Return Resources.GetString("R53517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53518() As String
        Get
            Return Resources.GetString("R53518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53519() As String
        Get
            Return Resources.GetString("R53519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53520() As String
        Get
            Return Resources.GetString("R53520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53521() As String
        Get
            Return Resources.GetString("R53521", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53522() As String
        Get
            Return Resources.GetString("R53522", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53523() As String
        Get
            Return Resources.GetString("R53523", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53524() As String
        Get
            Return Resources.GetString("R53524", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53525() As String
        Get
            Return Resources.GetString("R53525", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53526() As String
        Get
            Return Resources.GetString("R53526", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53527() As String
        Get
            Return Resources.GetString("R53527", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53528() As String
        Get
            Return Resources.GetString("R53528", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53529() As String
        Get
            Return Resources.GetString("R53529", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53530() As String
        Get
            Return Resources.GetString("R53530", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53531() As String
        Get
            Return Resources.GetString("R53531", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53532() As String
        Get
            Return Resources.GetString("R53532", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53533() As String
        Get
            Return Resources.GetString("R53533", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53534() As String
        Get
            Return Resources.GetString("R53534", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53535() As String
        Get
            Return Resources.GetString("R53535", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53536() As String
        Get
            Return Resources.GetString("R53536", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53537() As String
        Get
            Return Resources.GetString("R53537", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53538() As String
        Get
            Return Resources.GetString("R53538", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53539() As String
        Get
            Return Resources.GetString("R53539", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53540() As String
        Get
            Return Resources.GetString("R53540", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53541() As String
        Get
            Return Resources.GetString("R53541", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53542() As String
        Get
            Return Resources.GetString("R53542", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53543() As String
        Get
            Return Resources.GetString("R53543", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53544() As String
        Get
            Return Resources.GetString("R53544", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53545() As String
        Get
            Return Resources.GetString("R53545", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53546() As String
        Get
            Return Resources.GetString("R53546", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53547() As String
        Get
            Return Resources.GetString("R53547", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53548() As String
        Get
            Return Resources.GetString("R53548", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53549() As String
        Get
            Return Resources.GetString("R53549", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53550() As String
        Get
            Return Resources.GetString("R53550", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53551() As String
        Get
            Return Resources.GetString("R53551", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53552() As String
        Get
            Return Resources.GetString("R53552", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From R53600 through R53655 the keys rise by one per property, using the same lookup.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText53600() As String
        Get
            Return Resources.GetString("R53600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53601() As String
        Get
            Return Resources.GetString("R53601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53602() As String
        Get
            Return Resources.GetString("R53602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53603() As String
        Get
            Return Resources.GetString("R53603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53604() As String
        Get
            Return Resources.GetString("R53604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53605() As String
        Get
            Return Resources.GetString("R53605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53606() As String
        Get
            Return Resources.GetString("R53606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53607() As String
        Get
            Return Resources.GetString("R53607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53608() As String
        Get
            Return Resources.GetString("R53608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53609() As String
        Get
            Return Resources.GetString("R53609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53610() As String
        Get
            Return Resources.GetString("R53610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53611() As String
        Get
            Return Resources.GetString("R53611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53612() As String
        Get
            Return Resources.GetString("R53612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53613() As String
        Get
            Return Resources.GetString("R53613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53614() As String
        Get
            Return Resources.GetString("R53614", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53615() As String
        Get
            Return Resources.GetString("R53615", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53616() As String
        Get
            Return Resources.GetString("R53616", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53617() As String
        Get
            Return Resources.GetString("R53617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53618() As String
        Get
            Return Resources.GetString("R53618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53619() As String
        Get
            Return Resources.GetString("R53619", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53620() As String
        Get
            Return Resources.GetString("R53620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53621() As String
        Get
            Return Resources.GetString("R53621", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53622() As String
        Get
            Return Resources.GetString("R53622", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53623() As String
        Get
            Return Resources.GetString("R53623", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53624() As String
        Get
            Return Resources.GetString("R53624", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53625() As String
        Get
            Return Resources.GetString("R53625", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53626() As String
        Get
            Return Resources.GetString("R53626", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53627() As String
        Get
            Return Resources.GetString("R53627", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53628() As String
        Get
            Return Resources.GetString("R53628", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53629() As String
        Get
            Return Resources.GetString("R53629", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53630() As String
        Get
            Return Resources.GetString("R53630", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53631() As String
        Get
            Return Resources.GetString("R53631", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53632() As String
        Get
            Return Resources.GetString("R53632", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53633() As String
        Get
            Return Resources.GetString("R53633", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53634() As String
        Get
            Return Resources.GetString("R53634", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53635() As String
        Get
            Return Resources.GetString("R53635", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53636() As String
        Get
            Return Resources.GetString("R53636", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53637() As String
        Get
            Return Resources.GetString("R53637", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53638() As String
        Get
            Return Resources.GetString("R53638", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53639() As String
        Get
            Return Resources.GetString("R53639", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53640() As String
        Get
            Return Resources.GetString("R53640", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53641() As String
        Get
            Return Resources.GetString("R53641", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53642() As String
        Get
            Return Resources.GetString("R53642", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53643() As String
        Get
            Return Resources.GetString("R53643", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53644() As String
        Get
            Return Resources.GetString("R53644", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53645() As String
        Get
            Return Resources.GetString("R53645", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53646() As String
        Get
            Return Resources.GetString("R53646", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53647() As String
        Get
            Return Resources.GetString("R53647", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53648() As String
        Get
            Return Resources.GetString("R53648", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53649() As String
        Get
            Return Resources.GetString("R53649", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53650() As String
        Get
            Return Resources.GetString("R53650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53651() As String
        Get
            Return Resources.GetString("R53651", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53652() As String
        Get
            Return Resources.GetString("R53652", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53653() As String
        Get
            Return Resources.GetString("R53653", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53654() As String
        Get
            Return Resources.GetString("R53654", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53655() As String
        Get
            Return Resources.GetString("R53655", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From R53900 through R53984 the keys rise by one per property, using the same lookup.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText53900() As String
        Get
            Return Resources.GetString("R53900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53901() As String
        Get
            Return Resources.GetString("R53901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53902() As String
        Get
            Return Resources.GetString("R53902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53903() As String
        Get
            Return Resources.GetString("R53903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53904() As String
        Get
            Return Resources.GetString("R53904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53905() As String
        Get
            Return Resources.GetString("R53905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53906() As String
        Get
            Return Resources.GetString("R53906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53907() As String
        Get
            Return Resources.GetString("R53907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53908() As String
        Get
            Return Resources.GetString("R53908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53909() As String
        Get
            Return Resources.GetString("R53909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53910() As String
        Get
            Return Resources.GetString("R53910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53911() As String
        Get
            Return Resources.GetString("R53911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53912() As String
        Get
            Return Resources.GetString("R53912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53913() As String
        Get
            Return Resources.GetString("R53913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53914() As String
        Get
            Return Resources.GetString("R53914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53915() As String
        Get
            Return Resources.GetString("R53915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53916() As String
        Get
            Return Resources.GetString("R53916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53917() As String
        Get
            Return Resources.GetString("R53917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53918() As String
        Get
            Return Resources.GetString("R53918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53919() As String
        Get
            Return Resources.GetString("R53919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53920() As String
        Get
            Return Resources.GetString("R53920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53921() As String
        Get
            Return Resources.GetString("R53921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53922() As String
        Get
            Return Resources.GetString("R53922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53923() As String
        Get
            Return Resources.GetString("R53923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53924() As String
        Get
            Return Resources.GetString("R53924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53925() As String
        Get
            Return Resources.GetString("R53925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53926() As String
        Get
            Return Resources.GetString("R53926", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53927() As String
        Get
            Return Resources.GetString("R53927", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53928() As String
        Get
            Return Resources.GetString("R53928", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53929() As String
        Get
            Return Resources.GetString("R53929", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53930() As String
        Get
            Return Resources.GetString("R53930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53931() As String
        Get
            Return Resources.GetString("R53931", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53932() As String
        Get
            Return Resources.GetString("R53932", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53933() As String
        Get
            Return Resources.GetString("R53933", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53934() As String
        Get
            Return Resources.GetString("R53934", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53935() As String
        Get
            Return Resources.GetString("R53935", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53936() As String
        Get
            Return Resources.GetString("R53936", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53937() As String
        Get
            Return Resources.GetString("R53937", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53938() As String
        Get
            Return Resources.GetString("R53938", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53939() As String
        Get
            Return Resources.GetString("R53939", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53940() As String
        Get
            Return Resources.GetString("R53940", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53941() As String
        Get
            Return Resources.GetString("R53941", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53942() As String
        Get
            Return Resources.GetString("R53942", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53943() As String
        Get
            Return Resources.GetString("R53943", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53944() As String
        Get
            Return Resources.GetString("R53944", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53945() As String
        Get
            Return Resources.GetString("R53945", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53946() As String
        Get
            Return Resources.GetString("R53946", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53947() As String
        Get
            Return Resources.GetString("R53947", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53948() As String
        Get
            Return Resources.GetString("R53948", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53949() As String
        Get
            Return Resources.GetString("R53949", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53950() As String
        Get
            Return Resources.GetString("R53950", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53951() As String
        Get
            Return Resources.GetString("R53951", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53952() As String
        Get
            Return Resources.GetString("R53952", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53953() As String
        Get
            Return Resources.GetString("R53953", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53954() As String
        Get
            Return Resources.GetString("R53954", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53955() As String
        Get
            Return Resources.GetString("R53955", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53956() As String
        Get
            Return Resources.GetString("R53956", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53957() As String
        Get
            Return Resources.GetString("R53957", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53958() As String
        Get
            Return Resources.GetString("R53958", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53959() As String
        Get
            Return Resources.GetString("R53959", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53960() As String
        Get
            Return Resources.GetString("R53960", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53961() As String
        Get
            Return Resources.GetString("R53961", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53962() As String
        Get
            Return Resources.GetString("R53962", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53963() As String
        Get
            Return Resources.GetString("R53963", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53964() As String
        Get
            Return Resources.GetString("R53964", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53965() As String
        Get
            Return Resources.GetString("R53965", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53966() As String
        Get
            Return Resources.GetString("R53966", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53967() As String
        Get
            Return Resources.GetString("R53967", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53968() As String
        Get
            Return Resources.GetString("R53968", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53969() As String
        Get
            Return Resources.GetString("R53969", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53970() As String
        Get
            Return Resources.GetString("R53970", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53971() As String
        Get
            Return Resources.GetString("R53971", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53972() As String
        Get
            Return Resources.GetString("R53972", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53973() As String
        Get
            Return Resources.GetString("R53973", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53974() As String
        Get
            Return Resources.GetString("R53974", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53975() As String
        Get
            Return Resources.GetString("R53975", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53976() As String
        Get
            Return Resources.GetString("R53976", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53977() As String
        Get
            Return Resources.GetString("R53977", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53978() As String
        Get
            Return Resources.GetString("R53978", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53979() As String
        Get
            Return Resources.GetString("R53979", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53980() As String
        Get
            Return Resources.GetString("R53980", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53981() As String
        Get
            Return Resources.GetString("R53981", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53982() As String
        Get
            Return Resources.GetString("R53982", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53983() As String
        Get
            Return Resources.GetString("R53983", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53984() As String
        Get
            Return Resources.GetString("R53984", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The string ordering places R54 here. Against "R53984", the third character '4' is greater
    ''' than '3', so R54 comes after it. R54 is a prefix of "R5400", so it comes first.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText54() As String
        Get
            Return Resources.GetString("R54", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Four-digit keys begin here. "R5400" follows "R54" because a shorter string that is a prefix
    ''' of a longer one sorts first. Keys of four and five digits are therefore interleaved below
    ''' rather than grouped by length.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText5400() As String
        Get
            Return Resources.GetString("R5400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5401() As String
        Get
            Return Resources.GetString("R5401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5402() As String
        Get
            Return Resources.GetString("R5402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5403() As String
        Get
            Return Resources.GetString("R5403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5404() As String
        Get
            Return Resources.GetString("R5404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5405() As String
        Get
            Return Resources.GetString("R5405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5406() As String
        Get
            Return Resources.GetString("R5406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5407() As String
        Get
            Return Resources.GetString("R5407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5408() As String
        Get
            Return Resources.GetString("R5408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5409() As String
        Get
            Return Resources.GetString("R5409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5410() As String
        Get
            Return Resources.GetString("R5410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5411() As String
        Get
            Return Resources.GetString("R5411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5412() As String
        Get
            Return Resources.GetString("R5412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5413() As String
        Get
            Return Resources.GetString("R5413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5414() As String
        Get
            Return Resources.GetString("R5414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5416() As String
        Get
            Return Resources.GetString("R5416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5417() As String
        Get
            Return Resources.GetString("R5417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5418() As String
        Get
            Return Resources.GetString("R5418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5419() As String
        Get
            Return Resources.GetString("R5419", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5420() As String
        Get
            Return Resources.GetString("R5420", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R54200 follows R5420 because "R5420" is its prefix. It comes before R5421 because its fifth
    ''' character, '0', is smaller than '1'.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText54200() As String
        Get
            Return Resources.GetString("R54200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54201() As String
        Get
            Return Resources.GetString("R54201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54202() As String
        Get
            Return Resources.GetString("R54202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54203() As String
        Get
            Return Resources.GetString("R54203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54204() As String
        Get
            Return Resources.GetString("R54204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54205() As String
        Get
            Return Resources.GetString("R54205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54206() As String
        Get
            Return Resources.GetString("R54206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54207() As String
        Get
            Return Resources.GetString("R54207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54208() As String
        Get
            Return Resources.GetString("R54208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54209() As String
        Get
            Return Resources.GetString("R54209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' By string comparison, R5421 falls between R54209 and R54210. Against "R54209", the fifth
    ''' character '1' is greater than '0'. "R5421" is also a prefix of "R54210". A numerically
    ''' sorted file would place this member elsewhere, but the lookup does not depend on the order
    ''' of members.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText5421() As String
        Get
            Return Resources.GetString("R5421", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' These last two five-digit keys continue after R5421 under the same string ordering.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText54210() As String
        Get
            Return Resources.GetString("R54210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54211() As String
        Get
            Return Resources.GetString("R54211", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' As with every getter above, the result depends on the value of _resourceCulture at the
    ''' moment of the call.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedText54212() As String
        Get
            Return Resources.GetString("R54212", _resourceCulture)
        End Get
    End Property
End Class
