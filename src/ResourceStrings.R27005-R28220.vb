Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Each property is a fixed, read-only wrapper over one key. The key is "R" followed by the
    ''' digits after "Resource" in the property name, so Resource27005 reads "R27005". The key is a
    ''' plain string literal, and the compiler never checks it against the embedded resources.
    ''' Renaming an entry there means changing the literal here by hand; a mismatch shows up only at
    ''' run time, when the property is read. Nothing is cached in this class: every read repeats the
    ''' lookup with the current _resourceCulture. Because the property is Shared and ReadOnly,
    ''' callers reach it without an instance and cannot replace the text.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27005() As String
        Get
            Return Resources.GetString("R27005", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Friend limits this accessor, and every other one here, to code in the same assembly.
    ''' Renaming or removing one can therefore only break callers inside that assembly, although the
    ''' string it returns can be passed anywhere once it has been read.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27006() As String
        Get
            ' The getter returns whatever Resources.GetString yields for "R27006" with no check,
            ' trim or fallback. An empty or unexpected result reaches the caller exactly as the
            ' lookup produced it.
            Return Resources.GetString("R27006", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The property name and the key literal are tied only by convention. Resource27007 reads
    ''' "R27007" because the digits were copied by hand, so renaming the property alone keeps the
    ''' old key, and editing the literal alone quietly points the same property at a different
    ''' entry.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27007() As String
        Get
            ' The getter has no Try block, so any exception raised inside Resources.GetString
            ' passes unchanged to the code that read the property. This getter neither catches nor
            ' translates it.
            Return Resources.GetString("R27007", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The compiler rejects two properties with the same name but accepts two getters with the same
    ''' literal. A getter copied from Resource27007 and left reading "R27007" would compile cleanly
    ''' and return that entry's text instead of the text stored under R27008.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27008() As String
        Get
            Return Resources.GetString("R27008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27009() As String
        Get
            ' _resourceCulture is read inside the getter, so a string that has already been
            ' returned keeps the text for whichever culture was current at that moment. A caller
            ' that needs the text for a newly set culture must read Resource27009 again.
            Return Resources.GetString("R27009", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27010 is declared with an empty parameter list, so in Visual Basic a caller may
    ''' write ResourceStrings.Resource27010 with or without trailing parentheses, and both forms run
    ''' this same getter.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27010() As String
        Get
            Return Resources.GetString("R27010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27011() As String
        Get
            ' The getter is Shared, so both Resources and _resourceCulture must be reachable
            ' without an instance of ResourceStrings. A member that needed an instance could not
            ' be used from here.
            Return Resources.GetString("R27011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27012() As String
        Get
            ' The value is a .NET String, which is immutable, so a caller that keeps or passes on
            ' the returned text cannot change what later reads of Resource27012 return.
            Return Resources.GetString("R27012", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From Resource27005 to Resource27019, text order and numeric order agree, because names of
    ''' equal length compare digit by digit exactly as the numbers do. For example, "27013" and
    ''' "27012" differ only in the last character, and '3' sorts after '2'.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27013() As String
        Get
            Return Resources.GetString("R27013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27014() As String
        Get
            ' Each read makes its own call with its own arguments, and the getter keeps no state
            ' of its own between calls, so two reads of Resource27014 do not depend on each other
            ' inside this getter.
            Return Resources.GetString("R27014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27015() As String
        Get
            Return Resources.GetString("R27015", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Adding an accessor takes three edits that must agree: the property name, the literal, and
    ''' the position in text order. The compiler checks only the name, and only for clashes with
    ''' other names.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27016() As String
        Get
            Return Resources.GetString("R27016", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Removing an accessor such as Resource27017 makes every caller that names it fail to compile.
    ''' That is the one point where this class turns a key change into a build error rather than a
    ''' run-time surprise.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27017() As String
        Get
            Return Resources.GetString("R27017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27018() As String
        Get
            Return Resources.GetString("R27018", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27019 closes a run of fifteen five-digit accessors that starts at Resource27005. In
    ''' text order the next name is the four-digit Resource2702, not Resource27020.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27019() As String
        Get
            Return Resources.GetString("R27019", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Members are ordered by name as text, not by numeric value. "2702" and "27019" agree on
    ''' "270", then '1' sorts before '2', so Resource27019 comes first. "2702" is also a prefix of
    ''' "27020", and the shorter name sorts first, so Resource2702 sits between them. Declaration
    ''' order has no effect on behaviour in Visual Basic, but keeping this order makes a key easy to
    ''' find when adding or removing one.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2702() As String
        Get
            ' "R2702" and "R27020" differ only by a trailing zero, yet they name separate entries.
            ' Adding or dropping that zero while editing makes this property read a different
            ' text, and nothing fails at compile time.
            Return Resources.GetString("R2702", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27020 through Resource27029 sort as numbers because all ten names have five digits.
    ''' Only a four-digit name, here Resource2703, can break into a run like this one.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27020() As String
        Get
            Return Resources.GetString("R27020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27021() As String
        Get
            Return Resources.GetString("R27021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27022() As String
        Get
            Return Resources.GetString("R27022", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27023() As String
        Get
            Return Resources.GetString("R27023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27024() As String
        Get
            Return Resources.GetString("R27024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27025() As String
        Get
            Return Resources.GetString("R27025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27026() As String
        Get
            Return Resources.GetString("R27026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27027() As String
        Get
            Return Resources.GetString("R27027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27028() As String
        Get
            Return Resources.GetString("R27028", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27029() As String
        Get
            Return Resources.GetString("R27029", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text ordering again: "2703" comes after "27029" and before "27030". The characters agree up
    ''' to "2703", and the shorter name sorts ahead of the longer one that extends it.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2703() As String
        Get
            Return Resources.GetString("R2703", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27030 ends the five-digit R270xx run. Counting from Resource27005 to Resource27030
    ''' gives twenty-six accessors, with the four-digit Resource2702 and Resource2703 placed among
    ''' them.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27030() As String
        Get
            Return Resources.GetString("R27030", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Compare "2704" with "27030": both start with "270", then '4' sorts after '3', so
    ''' Resource2704 comes after Resource27030. No five-digit name declared here starts with "2704",
    ''' so the next name is Resource2705.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2704() As String
        Get
            Return Resources.GetString("R2704", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource2704 through Resource2707 are all four digits long, so they follow one another by
    ''' their last digit alone. For example, "2705" comes after "2704" because '5' is greater than
    ''' '4'.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2705() As String
        Get
            Return Resources.GetString("R2705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource2706() As String
        Get
            Return Resources.GetString("R2706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource2707() As String
        Get
            Return Resources.GetString("R2707", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "2707" sorts before "27100" because the third characters compare '0' against '1'. This is
    ''' where the four-digit keys give way to the R271xx block.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27100() As String
        Get
            Return Resources.GetString("R27100", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Inside the R271xx block the five-digit names again run in numeric order. Each of the
    ''' four-digit names Resource2711 to Resource2714 sits just before the first five-digit name
    ''' that it is a prefix of.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27101() As String
        Get
            Return Resources.GetString("R27101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27102() As String
        Get
            Return Resources.GetString("R27102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27103() As String
        Get
            Return Resources.GetString("R27103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27104() As String
        Get
            Return Resources.GetString("R27104", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27105() As String
        Get
            Return Resources.GetString("R27105", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27106() As String
        Get
            Return Resources.GetString("R27106", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27107() As String
        Get
            Return Resources.GetString("R27107", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27108() As String
        Get
            Return Resources.GetString("R27108", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "27109" sorts ahead of "2711" because, after the shared "271", the next characters are '0'
    ''' and '1'. The prefix rule decides only the other side, against "27110".
    ''' </summary>
    Friend Shared ReadOnly Property Resource27109() As String
        Get
            Return Resources.GetString("R27109", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource2711 falls between Resource27109 and Resource27110 for the same reason: "2711" is a
    ''' prefix of "27110" and sorts just ahead of it.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2711() As String
        Get
            Return Resources.GetString("R2711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27110() As String
        Get
            Return Resources.GetString("R27110", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27111() As String
        Get
            Return Resources.GetString("R27111", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27112() As String
        Get
            Return Resources.GetString("R27112", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27113() As String
        Get
            Return Resources.GetString("R27113", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27114() As String
        Get
            Return Resources.GetString("R27114", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27115() As String
        Get
            Return Resources.GetString("R27115", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27116() As String
        Get
            Return Resources.GetString("R27116", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27117() As String
        Get
            Return Resources.GetString("R27117", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27118() As String
        Get
            Return Resources.GetString("R27118", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27119() As String
        Get
            Return Resources.GetString("R27119", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Compare "2712" with "27119": after the shared "271", '2' sorts after '1', so Resource2712
    ''' follows Resource27119. Because "2712" is a prefix of "27120", it comes before Resource27120.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2712() As String
        Get
            Return Resources.GetString("R2712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27120() As String
        Get
            Return Resources.GetString("R27120", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27121() As String
        Get
            Return Resources.GetString("R27121", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27122() As String
        Get
            Return Resources.GetString("R27122", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27123() As String
        Get
            Return Resources.GetString("R27123", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27124() As String
        Get
            Return Resources.GetString("R27124", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27125() As String
        Get
            Return Resources.GetString("R27125", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27126() As String
        Get
            Return Resources.GetString("R27126", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27127() As String
        Get
            Return Resources.GetString("R27127", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27128() As String
        Get
            Return Resources.GetString("R27128", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27129() As String
        Get
            Return Resources.GetString("R27129", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The same comparison one step further on: "2713" follows "27129" because '3' sorts after '2'
    ''' once "271" matches, and it precedes "27130", which it is a prefix of.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2713() As String
        Get
            Return Resources.GetString("R2713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27130() As String
        Get
            Return Resources.GetString("R27130", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27131() As String
        Get
            Return Resources.GetString("R27131", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27132() As String
        Get
            Return Resources.GetString("R27132", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27133() As String
        Get
            Return Resources.GetString("R27133", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27134() As String
        Get
            Return Resources.GetString("R27134", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27135() As String
        Get
            Return Resources.GetString("R27135", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27136() As String
        Get
            Return Resources.GetString("R27136", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27137() As String
        Get
            Return Resources.GetString("R27137", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27138() As String
        Get
            Return Resources.GetString("R27138", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27139() As String
        Get
            Return Resources.GetString("R27139", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "2714" follows "27139" ('4' against '3') and precedes "27140". It is the last four-digit
    ''' name placed among the R271xx names; Resource2715 comes only after the whole run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2714() As String
        Get
            Return Resources.GetString("R2714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27140() As String
        Get
            Return Resources.GetString("R27140", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27141() As String
        Get
            Return Resources.GetString("R27141", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27142() As String
        Get
            Return Resources.GetString("R27142", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27143() As String
        Get
            Return Resources.GetString("R27143", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27144() As String
        Get
            Return Resources.GetString("R27144", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27145() As String
        Get
            Return Resources.GetString("R27145", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27146() As String
        Get
            Return Resources.GetString("R27146", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27147 ends the R271xx five-digit run. Resource27100 to Resource27147 make
    ''' forty-eight accessors with no number skipped.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27147() As String
        Get
            Return Resources.GetString("R27147", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Compare "2715" with "27147": after the shared "271", '5' sorts after '4', so Resource2715
    ''' follows the whole R271xx run. No five-digit name declared here starts with "2715", so only
    ''' four-digit names follow until Resource2720.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2715() As String
        Get
            Return Resources.GetString("R2715", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource2715 to Resource2719 are five consecutive four-digit names, ordered by their last
    ''' digit, and no five-digit name comes between them.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2716() As String
        Get
            Return Resources.GetString("R2716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource2717() As String
        Get
            Return Resources.GetString("R2717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource2718() As String
        Get
            Return Resources.GetString("R2718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource2719() As String
        Get
            Return Resources.GetString("R2719", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource2720 follows Resource2719 and precedes the R272xx block. "2720" is a prefix of
    ''' "27200", so it sorts first.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2720() As String
        Get
            Return Resources.GetString("R2720", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27200() As String
        Get
            ' "R27200" follows "R2720" only in text order; as keys they are separate entries.
            ' Moving a getter to a different place in the class changes nothing about which entry
            ' it reads, because only the literal decides that.
            Return Resources.GetString("R27200", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The R272xx block follows the same pattern as R271xx. The five-digit names run numerically,
    ''' and each of Resource2721, Resource2722, Resource2723 and Resource2724 sits just before the
    ''' first five-digit name it is a prefix of.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27201() As String
        Get
            Return Resources.GetString("R27201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27202() As String
        Get
            Return Resources.GetString("R27202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27203() As String
        Get
            Return Resources.GetString("R27203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27204() As String
        Get
            Return Resources.GetString("R27204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27205() As String
        Get
            Return Resources.GetString("R27205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27206() As String
        Get
            Return Resources.GetString("R27206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27207() As String
        Get
            Return Resources.GetString("R27207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27208() As String
        Get
            Return Resources.GetString("R27208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27209() As String
        Get
            Return Resources.GetString("R27209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Compare "2721" with "27209": after the shared "272", '1' sorts after '0', so Resource2721
    ''' comes after Resource27209. As a prefix of "27210", it comes before Resource27210.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2721() As String
        Get
            Return Resources.GetString("R2721", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27210() As String
        Get
            Return Resources.GetString("R27210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27211() As String
        Get
            Return Resources.GetString("R27211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27212() As String
        Get
            Return Resources.GetString("R27212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27213() As String
        Get
            Return Resources.GetString("R27213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27214() As String
        Get
            Return Resources.GetString("R27214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27215() As String
        Get
            Return Resources.GetString("R27215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27216() As String
        Get
            Return Resources.GetString("R27216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27217() As String
        Get
            Return Resources.GetString("R27217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27218() As String
        Get
            Return Resources.GetString("R27218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27219() As String
        Get
            Return Resources.GetString("R27219", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "2722" follows "27219" and precedes "27220" by the same two checks: first '2' against '1'
    ''' after "272", then the prefix rule.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2722() As String
        Get
            Return Resources.GetString("R2722", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27220() As String
        Get
            Return Resources.GetString("R27220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27221() As String
        Get
            Return Resources.GetString("R27221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27222() As String
        Get
            Return Resources.GetString("R27222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27223() As String
        Get
            Return Resources.GetString("R27223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27224() As String
        Get
            Return Resources.GetString("R27224", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27225() As String
        Get
            Return Resources.GetString("R27225", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27226() As String
        Get
            Return Resources.GetString("R27226", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27227() As String
        Get
            Return Resources.GetString("R27227", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27228() As String
        Get
            Return Resources.GetString("R27228", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27229() As String
        Get
            Return Resources.GetString("R27229", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "2723" follows "27229" ('3' against '2') and precedes "27230", which is its five-digit
    ''' extension.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2723() As String
        Get
            Return Resources.GetString("R2723", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27230() As String
        Get
            Return Resources.GetString("R27230", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27231() As String
        Get
            Return Resources.GetString("R27231", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27232() As String
        Get
            Return Resources.GetString("R27232", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27233() As String
        Get
            Return Resources.GetString("R27233", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27234() As String
        Get
            Return Resources.GetString("R27234", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27235() As String
        Get
            Return Resources.GetString("R27235", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27236() As String
        Get
            Return Resources.GetString("R27236", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27237() As String
        Get
            Return Resources.GetString("R27237", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27238() As String
        Get
            Return Resources.GetString("R27238", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27239() As String
        Get
            Return Resources.GetString("R27239", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "2724" follows "27239" and precedes "27240". After it, only Resource27240 to Resource27242
    ''' remain before the keys jump to R27500.
    ''' </summary>
    Friend Shared ReadOnly Property Resource2724() As String
        Get
            Return Resources.GetString("R2724", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27240() As String
        Get
            Return Resources.GetString("R27240", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27241() As String
        Get
            Return Resources.GetString("R27241", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27242 closes the R272xx run. Resource27200 to Resource27242 make forty-three
    ''' accessors, with the four-digit Resource2720 to Resource2724 placed among them.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27242() As String
        Get
            Return Resources.GetString("R27242", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The keys step from R27242 straight to R27500. Only the keys declared here can be read
    ''' through this class, so a text stored under a key in that gap has no typed accessor.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27500() As String
        Get
            Return Resources.GetString("R27500", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "27500" sorts after "27242" on the third character, '5' against '2'. From here on no
    ''' four-digit names appear, so text order and numeric order stay the same up to Resource27730.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27501() As String
        Get
            Return Resources.GetString("R27501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27502() As String
        Get
            Return Resources.GetString("R27502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27503() As String
        Get
            Return Resources.GetString("R27503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27504() As String
        Get
            Return Resources.GetString("R27504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27505() As String
        Get
            Return Resources.GetString("R27505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27506() As String
        Get
            Return Resources.GetString("R27506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27507() As String
        Get
            Return Resources.GetString("R27507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27508() As String
        Get
            Return Resources.GetString("R27508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27509() As String
        Get
            Return Resources.GetString("R27509", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "27509" and "27510" share "275", and the next characters, '0' and '1', decide the order.
    ''' Because both names have five digits, the step from 9 to 10 in the number matches the text
    ''' comparison.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27510() As String
        Get
            Return Resources.GetString("R27510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27511() As String
        Get
            Return Resources.GetString("R27511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27512() As String
        Get
            Return Resources.GetString("R27512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27513() As String
        Get
            Return Resources.GetString("R27513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27514() As String
        Get
            Return Resources.GetString("R27514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27515() As String
        Get
            Return Resources.GetString("R27515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27516() As String
        Get
            Return Resources.GetString("R27516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27517() As String
        Get
            Return Resources.GetString("R27517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27518() As String
        Get
            Return Resources.GetString("R27518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27519() As String
        Get
            Return Resources.GetString("R27519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27520() As String
        Get
            Return Resources.GetString("R27520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27521() As String
        Get
            Return Resources.GetString("R27521", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27522() As String
        Get
            Return Resources.GetString("R27522", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The culture comes from the shared _resourceCulture, not from a parameter. A caller cannot
    ''' ask Resource27523 for another culture directly; the text it gets depends only on what
    ''' _resourceCulture holds when the getter runs.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27523() As String
        Get
            Return Resources.GetString("R27523", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27524() As String
        Get
            Return Resources.GetString("R27524", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27525() As String
        Get
            Return Resources.GetString("R27525", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27526() As String
        Get
            Return Resources.GetString("R27526", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27527() As String
        Get
            Return Resources.GetString("R27527", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27528() As String
        Get
            Return Resources.GetString("R27528", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27529() As String
        Get
            Return Resources.GetString("R27529", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27530() As String
        Get
            Return Resources.GetString("R27530", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27531() As String
        Get
            Return Resources.GetString("R27531", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27532() As String
        Get
            Return Resources.GetString("R27532", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27533() As String
        Get
            Return Resources.GetString("R27533", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27534() As String
        Get
            Return Resources.GetString("R27534", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27535() As String
        Get
            Return Resources.GetString("R27535", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27536() As String
        Get
            Return Resources.GetString("R27536", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27537() As String
        Get
            Return Resources.GetString("R27537", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27538() As String
        Get
            Return Resources.GetString("R27538", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27539() As String
        Get
            Return Resources.GetString("R27539", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27540() As String
        Get
            Return Resources.GetString("R27540", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27541() As String
        Get
            Return Resources.GetString("R27541", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27542() As String
        Get
            Return Resources.GetString("R27542", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27543() As String
        Get
            Return Resources.GetString("R27543", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27544() As String
        Get
            Return Resources.GetString("R27544", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27545() As String
        Get
            Return Resources.GetString("R27545", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27546() As String
        Get
            Return Resources.GetString("R27546", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27547() As String
        Get
            Return Resources.GetString("R27547", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27548 ends the R275xx run of forty-nine accessors, from Resource27500 to
    ''' Resource27548.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27548() As String
        Get
            Return Resources.GetString("R27548", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The keys step from R27548 to R27600; the R276xx and R277xx blocks follow without a break up
    ''' to R27730.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27600() As String
        Get
            Return Resources.GetString("R27600", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "27600" follows "27548" on the third character, '6' against '5'. The R276xx run is the
    ''' longest in this class: Resource27600 to Resource27699, one hundred accessors with no number
    ''' skipped.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27601() As String
        Get
            Return Resources.GetString("R27601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27602() As String
        Get
            Return Resources.GetString("R27602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27603() As String
        Get
            Return Resources.GetString("R27603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27604() As String
        Get
            Return Resources.GetString("R27604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27605() As String
        Get
            Return Resources.GetString("R27605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27606() As String
        Get
            Return Resources.GetString("R27606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27607() As String
        Get
            Return Resources.GetString("R27607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27608() As String
        Get
            Return Resources.GetString("R27608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27609() As String
        Get
            Return Resources.GetString("R27609", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "27609" and "27610" share "276" and then compare '0' with '1'. The same step from x9 to x10
    ''' happens at every tenth name in the R276xx run, and it always agrees with numeric order.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27610() As String
        Get
            Return Resources.GetString("R27610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27611() As String
        Get
            Return Resources.GetString("R27611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27612() As String
        Get
            Return Resources.GetString("R27612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27613() As String
        Get
            Return Resources.GetString("R27613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27614() As String
        Get
            Return Resources.GetString("R27614", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27615() As String
        Get
            Return Resources.GetString("R27615", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27616() As String
        Get
            Return Resources.GetString("R27616", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27617() As String
        Get
            Return Resources.GetString("R27617", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27618() As String
        Get
            Return Resources.GetString("R27618", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27619() As String
        Get
            Return Resources.GetString("R27619", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27620() As String
        Get
            Return Resources.GetString("R27620", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27621() As String
        Get
            Return Resources.GetString("R27621", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27622() As String
        Get
            Return Resources.GetString("R27622", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27623() As String
        Get
            Return Resources.GetString("R27623", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27624() As String
        Get
            Return Resources.GetString("R27624", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27625() As String
        Get
            Return Resources.GetString("R27625", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27626() As String
        Get
            Return Resources.GetString("R27626", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27627() As String
        Get
            Return Resources.GetString("R27627", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27628() As String
        Get
            Return Resources.GetString("R27628", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27629() As String
        Get
            Return Resources.GetString("R27629", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' No key here is built at run time from a number or a format string. Searching the source for
    ''' "R27630" therefore leads straight to this lookup.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27630() As String
        Get
            Return Resources.GetString("R27630", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27631() As String
        Get
            Return Resources.GetString("R27631", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27632() As String
        Get
            Return Resources.GetString("R27632", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27633() As String
        Get
            Return Resources.GetString("R27633", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27634() As String
        Get
            Return Resources.GetString("R27634", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27635() As String
        Get
            Return Resources.GetString("R27635", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27636() As String
        Get
            Return Resources.GetString("R27636", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27637() As String
        Get
            Return Resources.GetString("R27637", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27638() As String
        Get
            Return Resources.GetString("R27638", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27639() As String
        Get
            Return Resources.GetString("R27639", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27640() As String
        Get
            Return Resources.GetString("R27640", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27641() As String
        Get
            Return Resources.GetString("R27641", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27642() As String
        Get
            Return Resources.GetString("R27642", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27643() As String
        Get
            Return Resources.GetString("R27643", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27644() As String
        Get
            Return Resources.GetString("R27644", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27645() As String
        Get
            Return Resources.GetString("R27645", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27646() As String
        Get
            Return Resources.GetString("R27646", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27647() As String
        Get
            Return Resources.GetString("R27647", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27648() As String
        Get
            Return Resources.GetString("R27648", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27649() As String
        Get
            Return Resources.GetString("R27649", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Because the name carries the key, a use of Resource27650 can be traced to entry R27650
    ''' without running the code. A search for the property name finds the callers, and a search for
    ''' the literal finds the lookup.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27650() As String
        Get
            Return Resources.GetString("R27650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27651() As String
        Get
            Return Resources.GetString("R27651", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27652() As String
        Get
            Return Resources.GetString("R27652", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27653() As String
        Get
            Return Resources.GetString("R27653", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27654() As String
        Get
            Return Resources.GetString("R27654", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27655() As String
        Get
            Return Resources.GetString("R27655", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27656() As String
        Get
            Return Resources.GetString("R27656", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27657() As String
        Get
            Return Resources.GetString("R27657", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27658() As String
        Get
            Return Resources.GetString("R27658", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27659() As String
        Get
            Return Resources.GetString("R27659", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27660() As String
        Get
            Return Resources.GetString("R27660", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27661() As String
        Get
            Return Resources.GetString("R27661", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27662() As String
        Get
            Return Resources.GetString("R27662", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27663() As String
        Get
            Return Resources.GetString("R27663", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27664() As String
        Get
            Return Resources.GetString("R27664", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27665() As String
        Get
            Return Resources.GetString("R27665", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27666() As String
        Get
            Return Resources.GetString("R27666", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27667() As String
        Get
            Return Resources.GetString("R27667", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27668() As String
        Get
            Return Resources.GetString("R27668", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27669() As String
        Get
            Return Resources.GetString("R27669", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27670() As String
        Get
            Return Resources.GetString("R27670", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27671() As String
        Get
            Return Resources.GetString("R27671", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27672() As String
        Get
            Return Resources.GetString("R27672", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27673() As String
        Get
            Return Resources.GetString("R27673", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27674() As String
        Get
            Return Resources.GetString("R27674", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27675() As String
        Get
            Return Resources.GetString("R27675", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27676() As String
        Get
            Return Resources.GetString("R27676", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27677() As String
        Get
            Return Resources.GetString("R27677", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27678() As String
        Get
            Return Resources.GetString("R27678", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27679() As String
        Get
            Return Resources.GetString("R27679", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27680() As String
        Get
            Return Resources.GetString("R27680", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27681() As String
        Get
            Return Resources.GetString("R27681", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27682() As String
        Get
            Return Resources.GetString("R27682", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27683() As String
        Get
            Return Resources.GetString("R27683", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27684() As String
        Get
            Return Resources.GetString("R27684", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27685() As String
        Get
            Return Resources.GetString("R27685", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27686() As String
        Get
            Return Resources.GetString("R27686", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27687() As String
        Get
            Return Resources.GetString("R27687", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27688() As String
        Get
            Return Resources.GetString("R27688", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27689() As String
        Get
            Return Resources.GetString("R27689", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27690() As String
        Get
            Return Resources.GetString("R27690", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27691() As String
        Get
            Return Resources.GetString("R27691", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27692() As String
        Get
            Return Resources.GetString("R27692", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27693() As String
        Get
            Return Resources.GetString("R27693", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27694() As String
        Get
            Return Resources.GetString("R27694", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27695() As String
        Get
            Return Resources.GetString("R27695", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27696() As String
        Get
            Return Resources.GetString("R27696", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27697() As String
        Get
            Return Resources.GetString("R27697", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27698() As String
        Get
            Return Resources.GetString("R27698", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource27699 is the last name whose third character is '6'. The next name, Resource27700,
    ''' follows because "277" sorts after "276".
    ''' </summary>
    Friend Shared ReadOnly Property Resource27699() As String
        Get
            Return Resources.GetString("R27699", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27700() As String
        Get
            Return Resources.GetString("R27700", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The R277xx run covers Resource27700 to Resource27730, thirty-one accessors. It is the last
    ''' five-digit block whose names begin with "27".
    ''' </summary>
    Friend Shared ReadOnly Property Resource27701() As String
        Get
            Return Resources.GetString("R27701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27702() As String
        Get
            Return Resources.GetString("R27702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27703() As String
        Get
            Return Resources.GetString("R27703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27704() As String
        Get
            Return Resources.GetString("R27704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27705() As String
        Get
            Return Resources.GetString("R27705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27706() As String
        Get
            Return Resources.GetString("R27706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27707() As String
        Get
            Return Resources.GetString("R27707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27708() As String
        Get
            Return Resources.GetString("R27708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27709() As String
        Get
            Return Resources.GetString("R27709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27710() As String
        Get
            Return Resources.GetString("R27710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27711() As String
        Get
            Return Resources.GetString("R27711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27712() As String
        Get
            Return Resources.GetString("R27712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27713() As String
        Get
            Return Resources.GetString("R27713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27714() As String
        Get
            Return Resources.GetString("R27714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27715() As String
        Get
            Return Resources.GetString("R27715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27716() As String
        Get
            Return Resources.GetString("R27716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27717() As String
        Get
            Return Resources.GetString("R27717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27718() As String
        Get
            Return Resources.GetString("R27718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27719() As String
        Get
            Return Resources.GetString("R27719", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "27719" and "27720" share "277", and then '1' against '2' puts Resource27719 first, matching
    ''' numeric order as everywhere else in this run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource27720() As String
        Get
            Return Resources.GetString("R27720", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27721() As String
        Get
            Return Resources.GetString("R27721", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27722() As String
        Get
            Return Resources.GetString("R27722", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27723() As String
        Get
            Return Resources.GetString("R27723", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27724() As String
        Get
            Return Resources.GetString("R27724", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27725() As String
        Get
            Return Resources.GetString("R27725", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27726() As String
        Get
            Return Resources.GetString("R27726", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27727() As String
        Get
            Return Resources.GetString("R27727", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27728() As String
        Get
            Return Resources.GetString("R27728", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27729() As String
        Get
            Return Resources.GetString("R27729", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource27730() As String
        Get
            Return Resources.GetString("R27730", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource28 reads the short key "R28". It sorts after every R27xxx name because its second
    ''' digit, '8', is greater than '7', and before "28200" because it is a prefix of that name. Its
    ''' key carries the same "R" prefix rule as the longer ones, so the literal must stay "R28" for
    ''' this property to keep returning the same text.
    ''' </summary>
    Friend Shared ReadOnly Property Resource28() As String
        Get
            ' With two digits, "R28" is the shortest literal here, and it forms the start of every
            ' R282xx key. Appending digits to it, for example "200", would make Resource28 read
            ' the same entry as Resource28200.
            Return Resources.GetString("R28", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The R282xx block runs from R28200 to R28220 with no gaps, so each key in that range has
    ''' exactly one accessor here.
    ''' </summary>
    Friend Shared ReadOnly Property Resource28200() As String
        Get
            Return Resources.GetString("R28200", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource28200 to Resource28220 are twenty-one names of equal length, so they sort
    ''' numerically. Resource28220 closes both this block and the class.
    ''' </summary>
    Friend Shared ReadOnly Property Resource28201() As String
        Get
            Return Resources.GetString("R28201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28202() As String
        Get
            Return Resources.GetString("R28202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28203() As String
        Get
            Return Resources.GetString("R28203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28204() As String
        Get
            Return Resources.GetString("R28204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28205() As String
        Get
            Return Resources.GetString("R28205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28206() As String
        Get
            Return Resources.GetString("R28206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28207() As String
        Get
            Return Resources.GetString("R28207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28208() As String
        Get
            Return Resources.GetString("R28208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28209() As String
        Get
            Return Resources.GetString("R28209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "28209" and "28210" share "282", and then '0' against '1' puts Resource28209 first, so the
    ''' step from 9 to 10 again keeps numeric order.
    ''' </summary>
    Friend Shared ReadOnly Property Resource28210() As String
        Get
            Return Resources.GetString("R28210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28211() As String
        Get
            Return Resources.GetString("R28211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28212() As String
        Get
            Return Resources.GetString("R28212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28213() As String
        Get
            Return Resources.GetString("R28213", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28214() As String
        Get
            Return Resources.GetString("R28214", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28215() As String
        Get
            Return Resources.GetString("R28215", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28216() As String
        Get
            Return Resources.GetString("R28216", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28217() As String
        Get
            Return Resources.GetString("R28217", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28218() As String
        Get
            Return Resources.GetString("R28218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28219() As String
        Get
            Return Resources.GetString("R28219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource28220() As String
        Get
            ' The getter for the last key works exactly like the first. It makes one call to
            ' Resources.GetString with "R28220" and the shared _resourceCulture, and returns the
            ' result to the caller unchanged.
            Return Resources.GetString("R28220", _resourceCulture)
        End Get
    End Property

End Class
