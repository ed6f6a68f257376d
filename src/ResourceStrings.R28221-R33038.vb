Partial Friend Class ResourceStrings

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28221() As String
        Get
            ' Each getter passes a fixed key literal of "R" followed by the digits in its own
            ' property name, so Message28221 reads key "R28221". The key is typed as text and not
            ' built from the property name at run time. Renaming the property leaves the lookup
            ' unchanged, and the literal must be edited by hand to match the resource name
            ' exactly. A key copied from a neighbour and left unchanged still compiles, but two
            ' properties would then return the same text.
            Return Resources.GetString("R28221", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28222() As String
        Get
            ' The lookup runs again on every read, because nothing in these getters stores the
            ' result. Every property in the class reads the same Shared _resourceCulture field, so
            ' a change to that field affects the next read of any of them, whichever property made
            ' the earlier call.
            Return Resources.GetString("R28222", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28223() As String
        Get
            ' These properties are Shared and ReadOnly, so callers read them through the class
            ' name without an instance and can never assign to them. The text a caller gets
            ' depends only on the key literal, the current value of _resourceCulture and whatever
            ' Resources holds for that pair at the moment of the call.
            Return Resources.GetString("R28223", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28224() As String
        Get
            ' The getter adds no default, trimming or null check of its own. Whatever
            ' Resources.GetString yields for key "R28224", including its result when the key is
            ' absent, is handed to the caller unchanged. Any handling of an absent entry therefore
            ' belongs at the call site or inside Resources.
            Return Resources.GetString("R28224", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28225() As String
        Get
            Return Resources.GetString("R28225", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28226() As String
        Get
            Return Resources.GetString("R28226", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28227() As String
        Get
            Return Resources.GetString("R28227", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28228() As String
        Get
            Return Resources.GetString("R28228", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28229() As String
        Get
            Return Resources.GetString("R28229", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28230() As String
        Get
            Return Resources.GetString("R28230", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28231() As String
        Get
            Return Resources.GetString("R28231", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28232() As String
        Get
            Return Resources.GetString("R28232", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28233() As String
        Get
            Return Resources.GetString("R28233", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28234() As String
        Get
            Return Resources.GetString("R28234", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28235() As String
        Get
            Return Resources.GetString("R28235", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28237() As String
        Get
            ' The key follows this property's own digits, "R28237", not its position in the list.
            ' Inserting or removing a neighbour never shifts which resource an existing property
            ' reads.
            Return Resources.GetString("R28237", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28238() As String
        Get
            Return Resources.GetString("R28238", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28239() As String
        Get
            Return Resources.GetString("R28239", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28240() As String
        Get
            Return Resources.GetString("R28240", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28241() As String
        Get
            Return Resources.GetString("R28241", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28242() As String
        Get
            Return Resources.GetString("R28242", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28243() As String
        Get
            Return Resources.GetString("R28243", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28244() As String
        Get
            Return Resources.GetString("R28244", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28245() As String
        Get
            Return Resources.GetString("R28245", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28251() As String
        Get
            ' As above, the key "R28251" is tied to the digits in the name, not to the number of
            ' the previous entry. When adding a property with a new number, give it its own
            ' matching key rather than the next value in sequence.
            Return Resources.GetString("R28251", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28252() As String
        Get
            Return Resources.GetString("R28252", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28300() As String
        Get
            ' Message28300 reads "R28300". Each key occurs exactly once in this class, so every
            ' key maps to one property and every property to one key.
            Return Resources.GetString("R28300", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28301() As String
        Get
            Return Resources.GetString("R28301", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28302() As String
        Get
            Return Resources.GetString("R28302", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28303() As String
        Get
            Return Resources.GetString("R28303", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28304() As String
        Get
            Return Resources.GetString("R28304", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28305() As String
        Get
            Return Resources.GetString("R28305", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28306() As String
        Get
            Return Resources.GetString("R28306", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28307() As String
        Get
            Return Resources.GetString("R28307", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28600() As String
        Get
            ' Message28600 reads "R28600". The one-line body has the same shape as every other
            ' getter here, so a new entry can be copied from any of them as long as both the
            ' property digits and the key digits are changed together.
            Return Resources.GetString("R28600", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28601() As String
        Get
            Return Resources.GetString("R28601", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28602() As String
        Get
            Return Resources.GetString("R28602", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28603() As String
        Get
            Return Resources.GetString("R28603", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28604() As String
        Get
            Return Resources.GetString("R28604", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28605() As String
        Get
            Return Resources.GetString("R28605", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28606() As String
        Get
            Return Resources.GetString("R28606", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28607() As String
        Get
            Return Resources.GetString("R28607", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28608() As String
        Get
            Return Resources.GetString("R28608", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28609() As String
        Get
            Return Resources.GetString("R28609", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28610() As String
        Get
            Return Resources.GetString("R28610", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28611() As String
        Get
            Return Resources.GetString("R28611", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28612() As String
        Get
            Return Resources.GetString("R28612", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28613() As String
        Get
            Return Resources.GetString("R28613", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28614() As String
        Get
            Return Resources.GetString("R28614", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28615() As String
        Get
            Return Resources.GetString("R28615", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28616() As String
        Get
            Return Resources.GetString("R28616", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28617() As String
        Get
            Return Resources.GetString("R28617", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28618() As String
        Get
            Return Resources.GetString("R28618", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28619() As String
        Get
            Return Resources.GetString("R28619", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28620() As String
        Get
            Return Resources.GetString("R28620", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28621() As String
        Get
            Return Resources.GetString("R28621", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28622() As String
        Get
            Return Resources.GetString("R28622", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28623() As String
        Get
            Return Resources.GetString("R28623", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28624() As String
        Get
            Return Resources.GetString("R28624", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28625() As String
        Get
            Return Resources.GetString("R28625", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28626() As String
        Get
            Return Resources.GetString("R28626", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28627() As String
        Get
            Return Resources.GetString("R28627", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28628() As String
        Get
            Return Resources.GetString("R28628", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28629() As String
        Get
            Return Resources.GetString("R28629", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28630() As String
        Get
            Return Resources.GetString("R28630", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28631() As String
        Get
            Return Resources.GetString("R28631", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28632() As String
        Get
            Return Resources.GetString("R28632", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28633() As String
        Get
            Return Resources.GetString("R28633", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28700() As String
        Get
            ' Message28700 reads "R28700". Like every other getter here, it takes no arguments, so
            ' the only input besides the key literal is the shared culture field.
            Return Resources.GetString("R28700", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28701() As String
        Get
            Return Resources.GetString("R28701", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28800() As String
        Get
            ' Message28800 reads "R28800". This is the first of an unbroken run from 28800 to
            ' 28873 whose keys each repeat the property's digits.
            Return Resources.GetString("R28800", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28801() As String
        Get
            Return Resources.GetString("R28801", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28802() As String
        Get
            Return Resources.GetString("R28802", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28803() As String
        Get
            Return Resources.GetString("R28803", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28804() As String
        Get
            Return Resources.GetString("R28804", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28805() As String
        Get
            Return Resources.GetString("R28805", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28806() As String
        Get
            Return Resources.GetString("R28806", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28807() As String
        Get
            Return Resources.GetString("R28807", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28808() As String
        Get
            Return Resources.GetString("R28808", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28809() As String
        Get
            Return Resources.GetString("R28809", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28810() As String
        Get
            Return Resources.GetString("R28810", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28811() As String
        Get
            Return Resources.GetString("R28811", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28812() As String
        Get
            Return Resources.GetString("R28812", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28813() As String
        Get
            Return Resources.GetString("R28813", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28814() As String
        Get
            Return Resources.GetString("R28814", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28815() As String
        Get
            Return Resources.GetString("R28815", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28816() As String
        Get
            Return Resources.GetString("R28816", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28817() As String
        Get
            Return Resources.GetString("R28817", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28818() As String
        Get
            Return Resources.GetString("R28818", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28819() As String
        Get
            Return Resources.GetString("R28819", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28820() As String
        Get
            Return Resources.GetString("R28820", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28821() As String
        Get
            Return Resources.GetString("R28821", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28822() As String
        Get
            Return Resources.GetString("R28822", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28823() As String
        Get
            Return Resources.GetString("R28823", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28824() As String
        Get
            Return Resources.GetString("R28824", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28825() As String
        Get
            Return Resources.GetString("R28825", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28826() As String
        Get
            Return Resources.GetString("R28826", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28827() As String
        Get
            Return Resources.GetString("R28827", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28828() As String
        Get
            Return Resources.GetString("R28828", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28829() As String
        Get
            Return Resources.GetString("R28829", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28830() As String
        Get
            Return Resources.GetString("R28830", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28831() As String
        Get
            Return Resources.GetString("R28831", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28832() As String
        Get
            Return Resources.GetString("R28832", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28833() As String
        Get
            Return Resources.GetString("R28833", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28834() As String
        Get
            Return Resources.GetString("R28834", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28835() As String
        Get
            Return Resources.GetString("R28835", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28836() As String
        Get
            Return Resources.GetString("R28836", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28837() As String
        Get
            Return Resources.GetString("R28837", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28838() As String
        Get
            Return Resources.GetString("R28838", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28839() As String
        Get
            Return Resources.GetString("R28839", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28840() As String
        Get
            Return Resources.GetString("R28840", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28841() As String
        Get
            Return Resources.GetString("R28841", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28842() As String
        Get
            Return Resources.GetString("R28842", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28843() As String
        Get
            Return Resources.GetString("R28843", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28844() As String
        Get
            Return Resources.GetString("R28844", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28845() As String
        Get
            Return Resources.GetString("R28845", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28846() As String
        Get
            Return Resources.GetString("R28846", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28847() As String
        Get
            Return Resources.GetString("R28847", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28848() As String
        Get
            Return Resources.GetString("R28848", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28849() As String
        Get
            Return Resources.GetString("R28849", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28850() As String
        Get
            Return Resources.GetString("R28850", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28851() As String
        Get
            Return Resources.GetString("R28851", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28852() As String
        Get
            Return Resources.GetString("R28852", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28853() As String
        Get
            Return Resources.GetString("R28853", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28854() As String
        Get
            Return Resources.GetString("R28854", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28855() As String
        Get
            Return Resources.GetString("R28855", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28856() As String
        Get
            Return Resources.GetString("R28856", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28857() As String
        Get
            Return Resources.GetString("R28857", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28858() As String
        Get
            Return Resources.GetString("R28858", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28859() As String
        Get
            Return Resources.GetString("R28859", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28860() As String
        Get
            Return Resources.GetString("R28860", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28861() As String
        Get
            Return Resources.GetString("R28861", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28862() As String
        Get
            Return Resources.GetString("R28862", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28863() As String
        Get
            Return Resources.GetString("R28863", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28864() As String
        Get
            Return Resources.GetString("R28864", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28865() As String
        Get
            Return Resources.GetString("R28865", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28866() As String
        Get
            Return Resources.GetString("R28866", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28867() As String
        Get
            Return Resources.GetString("R28867", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28868() As String
        Get
            Return Resources.GetString("R28868", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28869() As String
        Get
            Return Resources.GetString("R28869", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28870() As String
        Get
            Return Resources.GetString("R28870", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28871() As String
        Get
            Return Resources.GetString("R28871", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28872() As String
        Get
            Return Resources.GetString("R28872", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message28873() As String
        Get
            Return Resources.GetString("R28873", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29() As String
        Get
            ' Members are ordered by comparing their digits as text, not as numbers, which is why
            ' Message29 sits after Message28873. Comparing "28873" with "29", the first characters
            ' match and the second characters are 8 and 9, so "28873" sorts first even though
            ' 28873 is numerically larger.
            Return Resources.GetString("R29", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29300() As String
        Get
            ' Message29300 follows Message29 because "29" is a prefix of "29300", and under text
            ' ordering the shorter string comes first.
            Return Resources.GetString("R29300", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29301() As String
        Get
            Return Resources.GetString("R29301", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29302() As String
        Get
            Return Resources.GetString("R29302", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29303() As String
        Get
            Return Resources.GetString("R29303", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29304() As String
        Get
            Return Resources.GetString("R29304", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29400() As String
        Get
            Return Resources.GetString("R29400", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29402() As String
        Get
            Return Resources.GetString("R29402", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29403() As String
        Get
            Return Resources.GetString("R29403", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29404() As String
        Get
            Return Resources.GetString("R29404", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29405() As String
        Get
            Return Resources.GetString("R29405", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29406() As String
        Get
            Return Resources.GetString("R29406", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29407() As String
        Get
            Return Resources.GetString("R29407", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29408() As String
        Get
            Return Resources.GetString("R29408", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29409() As String
        Get
            Return Resources.GetString("R29409", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29410() As String
        Get
            Return Resources.GetString("R29410", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29411() As String
        Get
            Return Resources.GetString("R29411", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29412() As String
        Get
            Return Resources.GetString("R29412", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29413() As String
        Get
            Return Resources.GetString("R29413", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29414() As String
        Get
            Return Resources.GetString("R29414", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29415() As String
        Get
            Return Resources.GetString("R29415", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29416() As String
        Get
            Return Resources.GetString("R29416", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29417() As String
        Get
            Return Resources.GetString("R29417", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29418() As String
        Get
            Return Resources.GetString("R29418", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29419() As String
        Get
            Return Resources.GetString("R29419", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29420() As String
        Get
            Return Resources.GetString("R29420", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29421() As String
        Get
            Return Resources.GetString("R29421", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29422() As String
        Get
            Return Resources.GetString("R29422", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29423() As String
        Get
            Return Resources.GetString("R29423", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29424() As String
        Get
            Return Resources.GetString("R29424", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29425() As String
        Get
            Return Resources.GetString("R29425", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29426() As String
        Get
            Return Resources.GetString("R29426", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29427() As String
        Get
            Return Resources.GetString("R29427", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29428() As String
        Get
            Return Resources.GetString("R29428", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29429() As String
        Get
            Return Resources.GetString("R29429", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29430() As String
        Get
            Return Resources.GetString("R29430", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29431() As String
        Get
            Return Resources.GetString("R29431", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29432() As String
        Get
            Return Resources.GetString("R29432", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29433() As String
        Get
            Return Resources.GetString("R29433", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29434() As String
        Get
            Return Resources.GetString("R29434", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29435() As String
        Get
            Return Resources.GetString("R29435", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29436() As String
        Get
            Return Resources.GetString("R29436", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29437() As String
        Get
            Return Resources.GetString("R29437", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29438() As String
        Get
            Return Resources.GetString("R29438", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29439() As String
        Get
            Return Resources.GetString("R29439", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29440() As String
        Get
            Return Resources.GetString("R29440", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29441() As String
        Get
            Return Resources.GetString("R29441", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29442() As String
        Get
            Return Resources.GetString("R29442", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29443() As String
        Get
            Return Resources.GetString("R29443", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29444() As String
        Get
            Return Resources.GetString("R29444", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29445() As String
        Get
            Return Resources.GetString("R29445", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29446() As String
        Get
            Return Resources.GetString("R29446", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29447() As String
        Get
            Return Resources.GetString("R29447", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29448() As String
        Get
            Return Resources.GetString("R29448", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29449() As String
        Get
            Return Resources.GetString("R29449", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29450() As String
        Get
            Return Resources.GetString("R29450", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29451() As String
        Get
            Return Resources.GetString("R29451", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29452() As String
        Get
            Return Resources.GetString("R29452", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29453() As String
        Get
            Return Resources.GetString("R29453", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29454() As String
        Get
            Return Resources.GetString("R29454", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29455() As String
        Get
            Return Resources.GetString("R29455", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29456() As String
        Get
            Return Resources.GetString("R29456", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message29458() As String
        Get
            Return Resources.GetString("R29458", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3() As String
        Get
            ' Message3 follows Message29458 because the first characters differ, 2 against 3, and
            ' text ordering stops there. The string lengths and the numeric sizes are never
            ' compared.
            Return Resources.GetString("R3", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message30() As String
        Get
            ' Message30 follows Message3 because "3" is a prefix of "30". Under the same rule,
            ' Message3000 and then Message3002 come after it.
            Return Resources.GetString("R30", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3000() As String
        Get
            Return Resources.GetString("R3000", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3002() As String
        Get
            Return Resources.GetString("R3002", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3003() As String
        Get
            Return Resources.GetString("R3003", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3004() As String
        Get
            Return Resources.GetString("R3004", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3005() As String
        Get
            Return Resources.GetString("R3005", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3006() As String
        Get
            Return Resources.GetString("R3006", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3007() As String
        Get
            Return Resources.GetString("R3007", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message31() As String
        Get
            ' Message31 follows Message3007 because, comparing "3007" with "31", the second
            ' characters are 0 and 1. The longer string therefore sorts first, even though 3007 is
            ' numerically far larger than 31.
            Return Resources.GetString("R31", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3100() As String
        Get
            Return Resources.GetString("R3100", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3101() As String
        Get
            Return Resources.GetString("R3101", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3102() As String
        Get
            Return Resources.GetString("R3102", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3103() As String
        Get
            Return Resources.GetString("R3103", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3104() As String
        Get
            Return Resources.GetString("R3104", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3105() As String
        Get
            Return Resources.GetString("R3105", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3106() As String
        Get
            Return Resources.GetString("R3106", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3107() As String
        Get
            Return Resources.GetString("R3107", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3108() As String
        Get
            Return Resources.GetString("R3108", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3109() As String
        Get
            Return Resources.GetString("R3109", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3110() As String
        Get
            Return Resources.GetString("R3110", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message31101() As String
        Get
            ' Message31101 follows Message3110 because "3110" is a prefix of "31101". The 31101 to
            ' 31105 group therefore sits inside the 3100 to 3128 run instead of after it.
            Return Resources.GetString("R31101", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message31102() As String
        Get
            Return Resources.GetString("R31102", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message31103() As String
        Get
            Return Resources.GetString("R31103", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message31104() As String
        Get
            Return Resources.GetString("R31104", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message31105() As String
        Get
            Return Resources.GetString("R31105", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3111() As String
        Get
            ' Message3111 resumes after Message31105. Comparing "31105" with "3111", the fourth
            ' characters are 0 and 1, so every five-digit 3110x key sorts before 3111.
            Return Resources.GetString("R3111", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3112() As String
        Get
            Return Resources.GetString("R3112", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3113() As String
        Get
            Return Resources.GetString("R3113", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3114() As String
        Get
            Return Resources.GetString("R3114", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3115() As String
        Get
            Return Resources.GetString("R3115", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3116() As String
        Get
            Return Resources.GetString("R3116", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3117() As String
        Get
            Return Resources.GetString("R3117", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3118() As String
        Get
            Return Resources.GetString("R3118", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3119() As String
        Get
            Return Resources.GetString("R3119", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3120() As String
        Get
            Return Resources.GetString("R3120", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3121() As String
        Get
            Return Resources.GetString("R3121", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3122() As String
        Get
            Return Resources.GetString("R3122", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3123() As String
        Get
            Return Resources.GetString("R3123", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3124() As String
        Get
            Return Resources.GetString("R3124", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3125() As String
        Get
            Return Resources.GetString("R3125", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3126() As String
        Get
            Return Resources.GetString("R3126", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3127() As String
        Get
            Return Resources.GetString("R3127", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3128() As String
        Get
            Return Resources.GetString("R3128", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32() As String
        Get
            ' Message32 follows Message3128, since the second characters 1 and 2 decide the order.
            ' The five-digit keys starting with 32 then follow, because "32" is their prefix.
            Return Resources.GetString("R32", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32100() As String
        Get
            Return Resources.GetString("R32100", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32101() As String
        Get
            Return Resources.GetString("R32101", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32102() As String
        Get
            Return Resources.GetString("R32102", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32103() As String
        Get
            Return Resources.GetString("R32103", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32104() As String
        Get
            Return Resources.GetString("R32104", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32105() As String
        Get
            Return Resources.GetString("R32105", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32106() As String
        Get
            Return Resources.GetString("R32106", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32107() As String
        Get
            Return Resources.GetString("R32107", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32108() As String
        Get
            Return Resources.GetString("R32108", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32109() As String
        Get
            Return Resources.GetString("R32109", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32110() As String
        Get
            Return Resources.GetString("R32110", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32111() As String
        Get
            Return Resources.GetString("R32111", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32112() As String
        Get
            Return Resources.GetString("R32112", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32113() As String
        Get
            Return Resources.GetString("R32113", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32200() As String
        Get
            Return Resources.GetString("R32200", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32201() As String
        Get
            Return Resources.GetString("R32201", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32202() As String
        Get
            Return Resources.GetString("R32202", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32203() As String
        Get
            Return Resources.GetString("R32203", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32204() As String
        Get
            Return Resources.GetString("R32204", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32205() As String
        Get
            Return Resources.GetString("R32205", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32206() As String
        Get
            Return Resources.GetString("R32206", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32207() As String
        Get
            Return Resources.GetString("R32207", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32208() As String
        Get
            Return Resources.GetString("R32208", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32301() As String
        Get
            Return Resources.GetString("R32301", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32302() As String
        Get
            Return Resources.GetString("R32302", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32303() As String
        Get
            Return Resources.GetString("R32303", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32304() As String
        Get
            Return Resources.GetString("R32304", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32305() As String
        Get
            Return Resources.GetString("R32305", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32306() As String
        Get
            Return Resources.GetString("R32306", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32307() As String
        Get
            Return Resources.GetString("R32307", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32308() As String
        Get
            Return Resources.GetString("R32308", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32309() As String
        Get
            Return Resources.GetString("R32309", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32310() As String
        Get
            Return Resources.GetString("R32310", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32311() As String
        Get
            Return Resources.GetString("R32311", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32312() As String
        Get
            Return Resources.GetString("R32312", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32313() As String
        Get
            Return Resources.GetString("R32313", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32500() As String
        Get
            Return Resources.GetString("R32500", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32501() As String
        Get
            Return Resources.GetString("R32501", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32502() As String
        Get
            Return Resources.GetString("R32502", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32503() As String
        Get
            Return Resources.GetString("R32503", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32504() As String
        Get
            Return Resources.GetString("R32504", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32505() As String
        Get
            Return Resources.GetString("R32505", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32506() As String
        Get
            Return Resources.GetString("R32506", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32600() As String
        Get
            Return Resources.GetString("R32600", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32601() As String
        Get
            Return Resources.GetString("R32601", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message32602() As String
        Get
            Return Resources.GetString("R32602", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33() As String
        Get
            ' Message33 follows Message32602 for the same reason. Comparing "32602" with "33", the
            ' second characters 2 and 3 put the longer string first.
            Return Resources.GetString("R33", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33000() As String
        Get
            Return Resources.GetString("R33000", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33001() As String
        Get
            Return Resources.GetString("R33001", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33002() As String
        Get
            Return Resources.GetString("R33002", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33003() As String
        Get
            Return Resources.GetString("R33003", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33004() As String
        Get
            Return Resources.GetString("R33004", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33007() As String
        Get
            Return Resources.GetString("R33007", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33008() As String
        Get
            Return Resources.GetString("R33008", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33009() As String
        Get
            Return Resources.GetString("R33009", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3301() As String
        Get
            ' Message3301 sits between Message33009 and Message33010. "33009" sorts before "3301"
            ' because the fourth characters are 0 and 1, and "3301" sorts before "33010" because
            ' it is a prefix of it. Keep this text ordering when inserting new entries so that the
            ' list stays searchable by eye.
            Return Resources.GetString("R3301", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33010() As String
        Get
            Return Resources.GetString("R33010", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33011() As String
        Get
            Return Resources.GetString("R33011", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33012() As String
        Get
            Return Resources.GetString("R33012", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33013() As String
        Get
            Return Resources.GetString("R33013", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33014() As String
        Get
            Return Resources.GetString("R33014", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33015() As String
        Get
            Return Resources.GetString("R33015", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33016() As String
        Get
            Return Resources.GetString("R33016", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33017() As String
        Get
            Return Resources.GetString("R33017", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33018() As String
        Get
            Return Resources.GetString("R33018", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33019() As String
        Get
            Return Resources.GetString("R33019", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3302() As String
        Get
            ' Message3302 follows Message33019 because the fourth characters 1 and 2 decide the
            ' order, and it precedes Message33020 because "3302" is a prefix of "33020".
            Return Resources.GetString("R3302", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33020() As String
        Get
            Return Resources.GetString("R33020", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33021() As String
        Get
            Return Resources.GetString("R33021", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33022() As String
        Get
            Return Resources.GetString("R33022", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33023() As String
        Get
            Return Resources.GetString("R33023", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33024() As String
        Get
            Return Resources.GetString("R33024", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33025() As String
        Get
            Return Resources.GetString("R33025", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33026() As String
        Get
            Return Resources.GetString("R33026", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33027() As String
        Get
            Return Resources.GetString("R33027", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33028() As String
        Get
            Return Resources.GetString("R33028", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33029() As String
        Get
            Return Resources.GetString("R33029", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message3303() As String
        Get
            ' Message3303 sits between Message33029 and Message33030 by the same two comparisons:
            ' fourth characters 2 and 3, then the prefix rule.
            Return Resources.GetString("R3303", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33030() As String
        Get
            Return Resources.GetString("R33030", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33031() As String
        Get
            Return Resources.GetString("R33031", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33032() As String
        Get
            Return Resources.GetString("R33032", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33033() As String
        Get
            Return Resources.GetString("R33033", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33034() As String
        Get
            Return Resources.GetString("R33034", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33035() As String
        Get
            Return Resources.GetString("R33035", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33036() As String
        Get
            Return Resources.GetString("R33036", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33037() As String
        Get
            Return Resources.GetString("R33037", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  ローカライズされた文字列を検索します。
    '''</summary>
    Friend Shared ReadOnly Property Message33038() As String
        Get
            ' Message33038 is the last entry under text ordering. Its key "R33038" and the first
            ' entry's key "R28221" are the two ends that the range in the file path names. A new
            ' key that sorts outside that range would fall beyond the range the path describes.
            Return Resources.GetString("R33038", _resourceCulture)
        End Get
    End Property
End Class
