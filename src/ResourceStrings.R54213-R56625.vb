Option Compare Text
Option Strict On
Option Explicit On

Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Each property here has the same shape. A Shared, ReadOnly getter passes a fixed key to
    ''' Resources.GetString along with _resourceCulture and returns the result unchanged. The key is
    ''' "R" plus the digits in the property name. Nothing is cached, so every read does a fresh
    ''' lookup. If _resourceCulture changes between two reads, the same property can return two
    ''' different strings.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString54213() As String
        Get
            ' This getter is Shared, so the language only lets it reach Resources and
            ' _resourceCulture if neither needs an instance of ResourceStrings. An instance field
            ' in either role would fail to compile here.
            Return Resources.GetString("R54213", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Properties are ordered by comparing their digit strings as text, not as numbers. 5422
    ''' follows 54213 because their fourth characters are '1' and '2'. A new entry has to be placed
    ''' by the same character-by-character rule to keep the sequence consistent.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString5422() As String
        Get
            ' The key literal, not the property name, decides which entry is fetched. Renaming
            ' LocalizedString5422 still looks up "R5422". Changing only the literal makes the name
            ' and the key disagree, and callers keep using the old name for a different string.
            Return Resources.GetString("R5422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5423() As String
        Get
            ' Option Strict On requires GetString's result to reach the String return type through
            ' a widening conversion or none at all. A call whose result type is Object would not
            ' compile here without an explicit CType.
            Return Resources.GetString("R5423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5424() As String
        Get
            ' Option Compare Text only changes =, <, > and Like comparisons written in this file,
            ' and these getters contain none. How the key "R5424" is matched is decided entirely
            ' inside GetString.
            Return Resources.GetString("R5424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5425() As String
        Get
            ' The getter adds no fallback, check or trimming. If GetString cannot resolve "R5425"
            ' for the given culture, the caller receives that outcome directly.
            Return Resources.GetString("R5425", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5426() As String
        Get
            Return Resources.GetString("R5426", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Under text ordering, "5430" sorts after "5426" because the fourth characters are '3' and
    ''' '2'. That is why the five-digit run starting at 54300 comes after the four-digit 542x keys
    ''' rather than before them.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString54300() As String
        Get
            ' The only shared state read is _resourceCulture. The getter neither writes it nor
            ' holds a lock, so any coordination around changing the culture has to happen at the
            ' point where it is assigned.
            Return Resources.GetString("R54300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54301() As String
        Get
            Return Resources.GetString("R54301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54302() As String
        Get
            Return Resources.GetString("R54302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54303() As String
        Get
            Return Resources.GetString("R54303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54304() As String
        Get
            Return Resources.GetString("R54304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54305() As String
        Get
            Return Resources.GetString("R54305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54306() As String
        Get
            Return Resources.GetString("R54306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54307() As String
        Get
            Return Resources.GetString("R54307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54308() As String
        Get
            Return Resources.GetString("R54308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54309() As String
        Get
            Return Resources.GetString("R54309", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Properties take no parameters. Callers anywhere in the assembly can read this one as
    ''' ResourceStrings.LocalizedString54310, with no instance needed, because the declaration is
    ''' Friend and Shared.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString54310() As String
        Get
            ' The culture argument is read on each call, not captured once. A caller that stores
            ' the returned string keeps the text for whatever culture was set at that moment.
            Return Resources.GetString("R54310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54311() As String
        Get
            Return Resources.GetString("R54311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54312() As String
        Get
            Return Resources.GetString("R54312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54313() As String
        Get
            Return Resources.GetString("R54313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54314() As String
        Get
            Return Resources.GetString("R54314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54315() As String
        Get
            Return Resources.GetString("R54315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54316() As String
        Get
            Return Resources.GetString("R54316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54317() As String
        Get
            Return Resources.GetString("R54317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54318() As String
        Get
            Return Resources.GetString("R54318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54319() As String
        Get
            Return Resources.GetString("R54319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54320() As String
        Get
            Return Resources.GetString("R54320", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54321() As String
        Get
            Return Resources.GetString("R54321", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54322() As String
        Get
            Return Resources.GetString("R54322", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54323() As String
        Get
            Return Resources.GetString("R54323", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54324() As String
        Get
            Return Resources.GetString("R54324", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54325() As String
        Get
            Return Resources.GetString("R54325", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54326() As String
        Get
            Return Resources.GetString("R54326", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54327() As String
        Get
            Return Resources.GetString("R54327", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54328() As String
        Get
            Return Resources.GetString("R54328", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54329() As String
        Get
            Return Resources.GetString("R54329", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54330() As String
        Get
            Return Resources.GetString("R54330", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54331() As String
        Get
            Return Resources.GetString("R54331", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54332() As String
        Get
            Return Resources.GetString("R54332", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54333() As String
        Get
            Return Resources.GetString("R54333", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54334() As String
        Get
            Return Resources.GetString("R54334", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54335() As String
        Get
            Return Resources.GetString("R54335", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54336() As String
        Get
            Return Resources.GetString("R54336", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54337() As String
        Get
            Return Resources.GetString("R54337", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54338() As String
        Get
            Return Resources.GetString("R54338", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54339() As String
        Get
            Return Resources.GetString("R54339", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54340() As String
        Get
            Return Resources.GetString("R54340", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54341() As String
        Get
            Return Resources.GetString("R54341", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54342() As String
        Get
            Return Resources.GetString("R54342", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54343() As String
        Get
            Return Resources.GetString("R54343", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54344() As String
        Get
            Return Resources.GetString("R54344", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54345() As String
        Get
            Return Resources.GetString("R54345", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54346() As String
        Get
            Return Resources.GetString("R54346", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54347() As String
        Get
            Return Resources.GetString("R54347", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54348() As String
        Get
            Return Resources.GetString("R54348", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54349() As String
        Get
            Return Resources.GetString("R54349", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54350() As String
        Get
            Return Resources.GetString("R54350", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54351() As String
        Get
            Return Resources.GetString("R54351", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54352() As String
        Get
            Return Resources.GetString("R54352", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54353() As String
        Get
            Return Resources.GetString("R54353", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54354() As String
        Get
            Return Resources.GetString("R54354", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54355() As String
        Get
            Return Resources.GetString("R54355", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54356() As String
        Get
            Return Resources.GetString("R54356", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54357() As String
        Get
            Return Resources.GetString("R54357", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54358() As String
        Get
            Return Resources.GetString("R54358", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54359() As String
        Get
            Return Resources.GetString("R54359", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54360() As String
        Get
            Return Resources.GetString("R54360", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54361() As String
        Get
            Return Resources.GetString("R54361", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54362() As String
        Get
            Return Resources.GetString("R54362", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54363() As String
        Get
            Return Resources.GetString("R54363", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54364() As String
        Get
            Return Resources.GetString("R54364", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54365() As String
        Get
            Return Resources.GetString("R54365", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54366() As String
        Get
            Return Resources.GetString("R54366", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54367() As String
        Get
            Return Resources.GetString("R54367", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54368() As String
        Get
            Return Resources.GetString("R54368", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54369() As String
        Get
            Return Resources.GetString("R54369", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54370() As String
        Get
            Return Resources.GetString("R54370", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The keys jump from 54370 to 54700 here. Under text order, "547" comes after "543" and before
    ''' "548", so the 54700 run sits between the 543xx and 54800 runs.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString54700() As String
        Get
            Return Resources.GetString("R54700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54701() As String
        Get
            Return Resources.GetString("R54701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54702() As String
        Get
            Return Resources.GetString("R54702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54703() As String
        Get
            Return Resources.GetString("R54703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54704() As String
        Get
            Return Resources.GetString("R54704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54705() As String
        Get
            Return Resources.GetString("R54705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54706() As String
        Get
            Return Resources.GetString("R54706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54707() As String
        Get
            Return Resources.GetString("R54707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54708() As String
        Get
            Return Resources.GetString("R54708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54709() As String
        Get
            Return Resources.GetString("R54709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54710() As String
        Get
            Return Resources.GetString("R54710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54711() As String
        Get
            Return Resources.GetString("R54711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54712() As String
        Get
            Return Resources.GetString("R54712", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The same text ordering puts the ten keys 54800 through 54809 after the 547xx run, because
    ''' '8' follows '7' at the fourth character.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString54800() As String
        Get
            Return Resources.GetString("R54800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54801() As String
        Get
            Return Resources.GetString("R54801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54802() As String
        Get
            Return Resources.GetString("R54802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54803() As String
        Get
            Return Resources.GetString("R54803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54804() As String
        Get
            Return Resources.GetString("R54804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54805() As String
        Get
            Return Resources.GetString("R54805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54806() As String
        Get
            Return Resources.GetString("R54806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54807() As String
        Get
            Return Resources.GetString("R54807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54808() As String
        Get
            Return Resources.GetString("R54808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54809() As String
        Get
            Return Resources.GetString("R54809", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Keys 54900 through 54965 form one consecutive run of 66 properties. Each maps its digits to
    ''' "R" plus the same digits, so LocalizedString54937 reads "R54937".
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString54900() As String
        Get
            Return Resources.GetString("R54900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54901() As String
        Get
            Return Resources.GetString("R54901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54902() As String
        Get
            Return Resources.GetString("R54902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54903() As String
        Get
            Return Resources.GetString("R54903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54904() As String
        Get
            Return Resources.GetString("R54904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54905() As String
        Get
            Return Resources.GetString("R54905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54906() As String
        Get
            Return Resources.GetString("R54906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54907() As String
        Get
            Return Resources.GetString("R54907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54908() As String
        Get
            Return Resources.GetString("R54908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54909() As String
        Get
            Return Resources.GetString("R54909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54910() As String
        Get
            Return Resources.GetString("R54910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54911() As String
        Get
            Return Resources.GetString("R54911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54912() As String
        Get
            Return Resources.GetString("R54912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54913() As String
        Get
            Return Resources.GetString("R54913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54914() As String
        Get
            Return Resources.GetString("R54914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54915() As String
        Get
            Return Resources.GetString("R54915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54916() As String
        Get
            Return Resources.GetString("R54916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54917() As String
        Get
            Return Resources.GetString("R54917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54918() As String
        Get
            Return Resources.GetString("R54918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54919() As String
        Get
            Return Resources.GetString("R54919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54920() As String
        Get
            Return Resources.GetString("R54920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54921() As String
        Get
            Return Resources.GetString("R54921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54922() As String
        Get
            Return Resources.GetString("R54922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54923() As String
        Get
            Return Resources.GetString("R54923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54924() As String
        Get
            Return Resources.GetString("R54924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54925() As String
        Get
            Return Resources.GetString("R54925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54926() As String
        Get
            Return Resources.GetString("R54926", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54927() As String
        Get
            Return Resources.GetString("R54927", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54928() As String
        Get
            Return Resources.GetString("R54928", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54929() As String
        Get
            Return Resources.GetString("R54929", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54930() As String
        Get
            Return Resources.GetString("R54930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54931() As String
        Get
            Return Resources.GetString("R54931", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54932() As String
        Get
            Return Resources.GetString("R54932", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54933() As String
        Get
            Return Resources.GetString("R54933", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54934() As String
        Get
            Return Resources.GetString("R54934", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54935() As String
        Get
            Return Resources.GetString("R54935", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54936() As String
        Get
            Return Resources.GetString("R54936", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54937() As String
        Get
            Return Resources.GetString("R54937", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54938() As String
        Get
            Return Resources.GetString("R54938", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54939() As String
        Get
            Return Resources.GetString("R54939", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54940() As String
        Get
            Return Resources.GetString("R54940", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54941() As String
        Get
            Return Resources.GetString("R54941", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54942() As String
        Get
            Return Resources.GetString("R54942", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54943() As String
        Get
            Return Resources.GetString("R54943", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54944() As String
        Get
            Return Resources.GetString("R54944", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54945() As String
        Get
            Return Resources.GetString("R54945", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54946() As String
        Get
            Return Resources.GetString("R54946", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54947() As String
        Get
            Return Resources.GetString("R54947", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54948() As String
        Get
            Return Resources.GetString("R54948", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54949() As String
        Get
            Return Resources.GetString("R54949", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54950() As String
        Get
            Return Resources.GetString("R54950", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54951() As String
        Get
            Return Resources.GetString("R54951", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54952() As String
        Get
            Return Resources.GetString("R54952", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54953() As String
        Get
            Return Resources.GetString("R54953", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54954() As String
        Get
            Return Resources.GetString("R54954", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54955() As String
        Get
            Return Resources.GetString("R54955", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54956() As String
        Get
            Return Resources.GetString("R54956", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54957() As String
        Get
            Return Resources.GetString("R54957", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54958() As String
        Get
            Return Resources.GetString("R54958", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54959() As String
        Get
            Return Resources.GetString("R54959", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54960() As String
        Get
            Return Resources.GetString("R54960", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54961() As String
        Get
            Return Resources.GetString("R54961", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54962() As String
        Get
            Return Resources.GetString("R54962", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54963() As String
        Get
            Return Resources.GetString("R54963", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54964() As String
        Get
            Return Resources.GetString("R54964", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString54965() As String
        Get
            Return Resources.GetString("R54965", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The two-digit key "R55" sorts after "54965" because '5' follows '4' at the second character.
    ''' It sorts before "5500" because a string that is a prefix of another comes first in text
    ''' order.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString55() As String
        Get
            ' Short keys are looked up exactly like the five-digit ones. Only the literal "R55" is
            ' passed, so this property's text is independent of every 55xx entry below it.
            Return Resources.GetString("R55", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Keys 5500 through 5537 are four-digit keys. Text order still places them after "55" and
    ''' before "55700", because "5537" is less than "5570" at the third character ('3' &lt; '7').
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString5500() As String
        Get
            Return Resources.GetString("R5500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5501() As String
        Get
            Return Resources.GetString("R5501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5502() As String
        Get
            Return Resources.GetString("R5502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5503() As String
        Get
            Return Resources.GetString("R5503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5504() As String
        Get
            Return Resources.GetString("R5504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5505() As String
        Get
            Return Resources.GetString("R5505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5506() As String
        Get
            Return Resources.GetString("R5506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5507() As String
        Get
            Return Resources.GetString("R5507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5508() As String
        Get
            Return Resources.GetString("R5508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5509() As String
        Get
            Return Resources.GetString("R5509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5510() As String
        Get
            Return Resources.GetString("R5510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5511() As String
        Get
            Return Resources.GetString("R5511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5512() As String
        Get
            Return Resources.GetString("R5512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5513() As String
        Get
            Return Resources.GetString("R5513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5514() As String
        Get
            Return Resources.GetString("R5514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5515() As String
        Get
            Return Resources.GetString("R5515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5516() As String
        Get
            Return Resources.GetString("R5516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5517() As String
        Get
            Return Resources.GetString("R5517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5518() As String
        Get
            Return Resources.GetString("R5518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5519() As String
        Get
            Return Resources.GetString("R5519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5520() As String
        Get
            Return Resources.GetString("R5520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5521() As String
        Get
            Return Resources.GetString("R5521", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5522() As String
        Get
            Return Resources.GetString("R5522", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5523() As String
        Get
            Return Resources.GetString("R5523", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5524() As String
        Get
            Return Resources.GetString("R5524", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5525() As String
        Get
            Return Resources.GetString("R5525", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5526() As String
        Get
            Return Resources.GetString("R5526", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5527() As String
        Get
            Return Resources.GetString("R5527", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5528() As String
        Get
            Return Resources.GetString("R5528", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5529() As String
        Get
            Return Resources.GetString("R5529", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5530() As String
        Get
            Return Resources.GetString("R5530", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5531() As String
        Get
            Return Resources.GetString("R5531", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5532() As String
        Get
            Return Resources.GetString("R5532", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5533() As String
        Get
            Return Resources.GetString("R5533", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5534() As String
        Get
            Return Resources.GetString("R5534", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5535() As String
        Get
            Return Resources.GetString("R5535", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5536() As String
        Get
            Return Resources.GetString("R5536", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString5537() As String
        Get
            Return Resources.GetString("R5537", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Runs of five-digit keys resume here. "557" follows "553" at the third character, so 55700
    ''' appears after the four-digit 55xx keys.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString55700() As String
        Get
            Return Resources.GetString("R55700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55701() As String
        Get
            Return Resources.GetString("R55701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55702() As String
        Get
            Return Resources.GetString("R55702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55703() As String
        Get
            Return Resources.GetString("R55703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55704() As String
        Get
            Return Resources.GetString("R55704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55705() As String
        Get
            Return Resources.GetString("R55705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55706() As String
        Get
            Return Resources.GetString("R55706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55707() As String
        Get
            Return Resources.GetString("R55707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55708() As String
        Get
            Return Resources.GetString("R55708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55709() As String
        Get
            Return Resources.GetString("R55709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55710() As String
        Get
            Return Resources.GetString("R55710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55711() As String
        Get
            Return Resources.GetString("R55711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55712() As String
        Get
            Return Resources.GetString("R55712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55713() As String
        Get
            Return Resources.GetString("R55713", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' 55800 through 55812 come next because '8' follows '7' at the third character. Within the
    ''' run, numeric and text order agree since all keys have the same length.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString55800() As String
        Get
            Return Resources.GetString("R55800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55801() As String
        Get
            Return Resources.GetString("R55801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55802() As String
        Get
            Return Resources.GetString("R55802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55803() As String
        Get
            Return Resources.GetString("R55803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55804() As String
        Get
            Return Resources.GetString("R55804", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55805() As String
        Get
            Return Resources.GetString("R55805", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55806() As String
        Get
            Return Resources.GetString("R55806", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55807() As String
        Get
            Return Resources.GetString("R55807", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55808() As String
        Get
            Return Resources.GetString("R55808", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55809() As String
        Get
            Return Resources.GetString("R55809", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55810() As String
        Get
            Return Resources.GetString("R55810", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55811() As String
        Get
            Return Resources.GetString("R55811", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55812() As String
        Get
            Return Resources.GetString("R55812", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' 55900 through 55926 close out the 55 prefix. The next key, "56", comes after "55926" because
    ''' '6' follows '5' at the second character.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString55900() As String
        Get
            Return Resources.GetString("R55900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55901() As String
        Get
            Return Resources.GetString("R55901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55902() As String
        Get
            Return Resources.GetString("R55902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55903() As String
        Get
            Return Resources.GetString("R55903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55904() As String
        Get
            Return Resources.GetString("R55904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55905() As String
        Get
            Return Resources.GetString("R55905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55906() As String
        Get
            Return Resources.GetString("R55906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55907() As String
        Get
            Return Resources.GetString("R55907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55908() As String
        Get
            Return Resources.GetString("R55908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55909() As String
        Get
            Return Resources.GetString("R55909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55910() As String
        Get
            Return Resources.GetString("R55910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55911() As String
        Get
            Return Resources.GetString("R55911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55912() As String
        Get
            Return Resources.GetString("R55912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55913() As String
        Get
            Return Resources.GetString("R55913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55914() As String
        Get
            Return Resources.GetString("R55914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55915() As String
        Get
            Return Resources.GetString("R55915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55916() As String
        Get
            Return Resources.GetString("R55916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55917() As String
        Get
            Return Resources.GetString("R55917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55918() As String
        Get
            Return Resources.GetString("R55918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55919() As String
        Get
            Return Resources.GetString("R55919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55920() As String
        Get
            Return Resources.GetString("R55920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55921() As String
        Get
            Return Resources.GetString("R55921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55922() As String
        Get
            Return Resources.GetString("R55922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55923() As String
        Get
            Return Resources.GetString("R55923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55924() As String
        Get
            Return Resources.GetString("R55924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55925() As String
        Get
            Return Resources.GetString("R55925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString55926() As String
        Get
            Return Resources.GetString("R55926", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' As with "R55", the bare "R56" comes before "56000" because it is a prefix of it. It is a
    ''' separate key, so changing its resource entry does not affect any 56xxx property.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56() As String
        Get
            Return Resources.GetString("R56", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Within a run of equal-length keys, text and numeric order coincide. 56000 through 56011
    ''' therefore read in the expected numeric sequence.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56000() As String
        Get
            Return Resources.GetString("R56000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56001() As String
        Get
            Return Resources.GetString("R56001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56002() As String
        Get
            Return Resources.GetString("R56002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56003() As String
        Get
            Return Resources.GetString("R56003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56004() As String
        Get
            Return Resources.GetString("R56004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56005() As String
        Get
            Return Resources.GetString("R56005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56006() As String
        Get
            Return Resources.GetString("R56006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56007() As String
        Get
            Return Resources.GetString("R56007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56008() As String
        Get
            Return Resources.GetString("R56008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56009() As String
        Get
            Return Resources.GetString("R56009", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56010() As String
        Get
            Return Resources.GetString("R56010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56011() As String
        Get
            Return Resources.GetString("R56011", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' 56029 and 56030 follow 56011 directly in the file. Ordering only depends on which keys have
    ''' properties, so the next key shown is simply the next one in text order.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56029() As String
        Get
            Return Resources.GetString("R56029", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56030() As String
        Get
            Return Resources.GetString("R56030", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 56100 run follows because "561" comes after "560". It covers 56100 through 56103.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56100() As String
        Get
            Return Resources.GetString("R56100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56101() As String
        Get
            Return Resources.GetString("R56101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56102() As String
        Get
            Return Resources.GetString("R56102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56103() As String
        Get
            Return Resources.GetString("R56103", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Each getter stands alone. The next key shown after 56201 is 56203, and that jump changes
    ''' nothing about how either property resolves its string.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56200() As String
        Get
            Return Resources.GetString("R56200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56201() As String
        Get
            Return Resources.GetString("R56201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56203() As String
        Get
            Return Resources.GetString("R56203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56204() As String
        Get
            Return Resources.GetString("R56204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56205() As String
        Get
            Return Resources.GetString("R56205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56206() As String
        Get
            Return Resources.GetString("R56206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56207() As String
        Get
            Return Resources.GetString("R56207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56208() As String
        Get
            Return Resources.GetString("R56208", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' 56300 through 56320 form a consecutive run of 21 properties, each fetching "R" plus its own
    ''' digits.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56300() As String
        Get
            Return Resources.GetString("R56300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56301() As String
        Get
            Return Resources.GetString("R56301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56302() As String
        Get
            Return Resources.GetString("R56302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56303() As String
        Get
            Return Resources.GetString("R56303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56304() As String
        Get
            Return Resources.GetString("R56304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56305() As String
        Get
            Return Resources.GetString("R56305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56306() As String
        Get
            Return Resources.GetString("R56306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56307() As String
        Get
            Return Resources.GetString("R56307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56308() As String
        Get
            Return Resources.GetString("R56308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56309() As String
        Get
            Return Resources.GetString("R56309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56310() As String
        Get
            Return Resources.GetString("R56310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56311() As String
        Get
            Return Resources.GetString("R56311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56312() As String
        Get
            Return Resources.GetString("R56312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56313() As String
        Get
            Return Resources.GetString("R56313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56314() As String
        Get
            Return Resources.GetString("R56314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56315() As String
        Get
            Return Resources.GetString("R56315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56316() As String
        Get
            Return Resources.GetString("R56316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56317() As String
        Get
            Return Resources.GetString("R56317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56318() As String
        Get
            Return Resources.GetString("R56318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56319() As String
        Get
            Return Resources.GetString("R56319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56320() As String
        Get
            Return Resources.GetString("R56320", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' 56400 through 56404 and, after them, 56500 and 56501 continue the text order by the third
    ''' character.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56400() As String
        Get
            Return Resources.GetString("R56400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56401() As String
        Get
            Return Resources.GetString("R56401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56402() As String
        Get
            Return Resources.GetString("R56402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56403() As String
        Get
            Return Resources.GetString("R56403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56404() As String
        Get
            Return Resources.GetString("R56404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56500() As String
        Get
            Return Resources.GetString("R56500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56501() As String
        Get
            Return Resources.GetString("R56501", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' 56600 through 56625 is the last run. 56625 is the highest key here and matches the upper
    ''' bound in the file's path.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56600() As String
        Get
            Return Resources.GetString("R56600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56601() As String
        Get
            Return Resources.GetString("R56601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56602() As String
        Get
            Return Resources.GetString("R56602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56603() As String
        Get
            Return Resources.GetString("R56603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56604() As String
        Get
            Return Resources.GetString("R56604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56605() As String
        Get
            Return Resources.GetString("R56605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56606() As String
        Get
            Return Resources.GetString("R56606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56607() As String
        Get
            Return Resources.GetString("R56607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56608() As String
        Get
            Return Resources.GetString("R56608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56609() As String
        Get
            Return Resources.GetString("R56609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56610() As String
        Get
            Return Resources.GetString("R56610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56611() As String
        Get
            Return Resources.GetString("R56611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56612() As String
        Get
            Return Resources.GetString("R56612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56613() As String
        Get
            Return Resources.GetString("R56613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56614() As String
        Get
            Return Resources.GetString("R56614", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56615() As String
        Get
            Return Resources.GetString("R56615", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56616() As String
        Get
            Return Resources.GetString("R56616", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56617() As String
        Get
            Return Resources.GetString("R56617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56618() As String
        Get
            Return Resources.GetString("R56618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56619() As String
        Get
            Return Resources.GetString("R56619", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56620() As String
        Get
            Return Resources.GetString("R56620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56621() As String
        Get
            Return Resources.GetString("R56621", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56622() As String
        Get
            Return Resources.GetString("R56622", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56623() As String
        Get
            Return Resources.GetString("R56623", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedString56624() As String
        Get
            Return Resources.GetString("R56624", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' This is the final property of this partial declaration. An entry added after it should still
    ''' keep the text order used above, so that the path's range R54213-R56625 continues to describe
    ''' the first and last keys.
    ''' </summary>
    Friend Shared ReadOnly Property LocalizedString56625() As String
        Get
            Return Resources.GetString("R56625", _resourceCulture)
        End Get
    End Property
End Class
