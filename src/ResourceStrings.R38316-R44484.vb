Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Every property here follows the same pattern. It is a Shared, ReadOnly getter with no
    ''' backing field. It passes a fixed key and the class's shared _resourceCulture to
    ''' Resources.GetString and returns that call's result unchanged. Nothing is cached, so each
    ''' read does a new lookup. If _resourceCulture is changed between two reads, the second read
    ''' asks for the new culture, and callers holding an earlier result keep the old text.
    ''' </summary>
    Friend Shared ReadOnly Property Message38316() As String
        Get
            ' The key is the letter R followed by the digits in the property's name, so
            ' Message38316 asks for "R38316". The compiler does not check the literal against the
            ' name. Renaming one side without the other makes the property return a different
            ' entry, or whatever Resources.GetString gives for a key it lacks, with no build
            ' error.
            Return Resources.GetString("R38316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message38317() As String
        Get
            Return Resources.GetString("R38317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message38318() As String
        Get
            Return Resources.GetString("R38318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message38319() As String
        Get
            Return Resources.GetString("R38319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message38320() As String
        Get
            Return Resources.GetString("R38320", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message38321() As String
        Get
            Return Resources.GetString("R38321", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message38322() As String
        Get
            Return Resources.GetString("R38322", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message38323() As String
        Get
            Return Resources.GetString("R38323", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The properties are arranged by name compared as text, not as numbers. That is why Message39
    ''' comes after Message38323 (the character 8 sorts before 9) and before Message39600 (a name
    ''' that is a prefix of a longer one sorts first). The order has no effect at run time. Placing
    ''' a new property by the same rule keeps it where a reader expects to find it.
    ''' </summary>
    Friend Shared ReadOnly Property Message39() As String
        Get
            Return Resources.GetString("R39", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39600() As String
        Get
            Return Resources.GetString("R39600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39601() As String
        Get
            Return Resources.GetString("R39601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39602() As String
        Get
            Return Resources.GetString("R39602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39603() As String
        Get
            Return Resources.GetString("R39603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39896() As String
        Get
            Return Resources.GetString("R39896", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39897() As String
        Get
            Return Resources.GetString("R39897", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39898() As String
        Get
            Return Resources.GetString("R39898", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39899() As String
        Get
            Return Resources.GetString("R39899", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39900() As String
        Get
            Return Resources.GetString("R39900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39901() As String
        Get
            Return Resources.GetString("R39901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39902() As String
        Get
            Return Resources.GetString("R39902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39903() As String
        Get
            Return Resources.GetString("R39903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39904() As String
        Get
            Return Resources.GetString("R39904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39905() As String
        Get
            Return Resources.GetString("R39905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39906() As String
        Get
            Return Resources.GetString("R39906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39907() As String
        Get
            Return Resources.GetString("R39907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39908() As String
        Get
            Return Resources.GetString("R39908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39909() As String
        Get
            Return Resources.GetString("R39909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39910() As String
        Get
            Return Resources.GetString("R39910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39911() As String
        Get
            Return Resources.GetString("R39911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39912() As String
        Get
            Return Resources.GetString("R39912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39913() As String
        Get
            Return Resources.GetString("R39913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39914() As String
        Get
            Return Resources.GetString("R39914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39915() As String
        Get
            Return Resources.GetString("R39915", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39916() As String
        Get
            Return Resources.GetString("R39916", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39917() As String
        Get
            Return Resources.GetString("R39917", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39918() As String
        Get
            Return Resources.GetString("R39918", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39919() As String
        Get
            Return Resources.GetString("R39919", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39920() As String
        Get
            Return Resources.GetString("R39920", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39921() As String
        Get
            Return Resources.GetString("R39921", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39922() As String
        Get
            Return Resources.GetString("R39922", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39923() As String
        Get
            Return Resources.GetString("R39923", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39924() As String
        Get
            Return Resources.GetString("R39924", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39925() As String
        Get
            Return Resources.GetString("R39925", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39926() As String
        Get
            Return Resources.GetString("R39926", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39927() As String
        Get
            Return Resources.GetString("R39927", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39928() As String
        Get
            Return Resources.GetString("R39928", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39929() As String
        Get
            Return Resources.GetString("R39929", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39930() As String
        Get
            Return Resources.GetString("R39930", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39931() As String
        Get
            Return Resources.GetString("R39931", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39932() As String
        Get
            Return Resources.GetString("R39932", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39933() As String
        Get
            Return Resources.GetString("R39933", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39934() As String
        Get
            Return Resources.GetString("R39934", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39935() As String
        Get
            Return Resources.GetString("R39935", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39936() As String
        Get
            Return Resources.GetString("R39936", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39937() As String
        Get
            Return Resources.GetString("R39937", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39938() As String
        Get
            Return Resources.GetString("R39938", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39939() As String
        Get
            Return Resources.GetString("R39939", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39940() As String
        Get
            Return Resources.GetString("R39940", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39941() As String
        Get
            Return Resources.GetString("R39941", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39942() As String
        Get
            Return Resources.GetString("R39942", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39943() As String
        Get
            Return Resources.GetString("R39943", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39944() As String
        Get
            Return Resources.GetString("R39944", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39945() As String
        Get
            Return Resources.GetString("R39945", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39946() As String
        Get
            Return Resources.GetString("R39946", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39947() As String
        Get
            Return Resources.GetString("R39947", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39948() As String
        Get
            Return Resources.GetString("R39948", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39949() As String
        Get
            Return Resources.GetString("R39949", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39950() As String
        Get
            Return Resources.GetString("R39950", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39951() As String
        Get
            Return Resources.GetString("R39951", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39952() As String
        Get
            Return Resources.GetString("R39952", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39953() As String
        Get
            Return Resources.GetString("R39953", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39954() As String
        Get
            Return Resources.GetString("R39954", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39955() As String
        Get
            Return Resources.GetString("R39955", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39956() As String
        Get
            Return Resources.GetString("R39956", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39957() As String
        Get
            Return Resources.GetString("R39957", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Each property stands alone, so adding or removing one affects only callers of that property.
    ''' The same holds for every key in these numbered runs.
    ''' </summary>
    Friend Shared ReadOnly Property Message39959() As String
        Get
            Return Resources.GetString("R39959", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39960() As String
        Get
            Return Resources.GetString("R39960", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39961() As String
        Get
            Return Resources.GetString("R39961", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39962() As String
        Get
            Return Resources.GetString("R39962", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39963() As String
        Get
            Return Resources.GetString("R39963", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39964() As String
        Get
            Return Resources.GetString("R39964", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39965() As String
        Get
            Return Resources.GetString("R39965", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39966() As String
        Get
            Return Resources.GetString("R39966", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39967() As String
        Get
            Return Resources.GetString("R39967", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39968() As String
        Get
            Return Resources.GetString("R39968", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39969() As String
        Get
            Return Resources.GetString("R39969", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39970() As String
        Get
            Return Resources.GetString("R39970", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39971() As String
        Get
            Return Resources.GetString("R39971", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39972() As String
        Get
            Return Resources.GetString("R39972", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39973() As String
        Get
            Return Resources.GetString("R39973", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39974() As String
        Get
            Return Resources.GetString("R39974", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39975() As String
        Get
            Return Resources.GetString("R39975", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39976() As String
        Get
            Return Resources.GetString("R39976", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39977() As String
        Get
            Return Resources.GetString("R39977", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39978() As String
        Get
            Return Resources.GetString("R39978", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39979() As String
        Get
            Return Resources.GetString("R39979", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39980() As String
        Get
            Return Resources.GetString("R39980", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39981() As String
        Get
            Return Resources.GetString("R39981", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39982() As String
        Get
            Return Resources.GetString("R39982", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39983() As String
        Get
            Return Resources.GetString("R39983", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39984() As String
        Get
            Return Resources.GetString("R39984", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39985() As String
        Get
            Return Resources.GetString("R39985", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39986() As String
        Get
            Return Resources.GetString("R39986", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39987() As String
        Get
            Return Resources.GetString("R39987", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39988() As String
        Get
            Return Resources.GetString("R39988", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39989() As String
        Get
            Return Resources.GetString("R39989", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39990() As String
        Get
            Return Resources.GetString("R39990", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39991() As String
        Get
            Return Resources.GetString("R39991", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39992() As String
        Get
            Return Resources.GetString("R39992", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39993() As String
        Get
            Return Resources.GetString("R39993", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39994() As String
        Get
            Return Resources.GetString("R39994", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39995() As String
        Get
            Return Resources.GetString("R39995", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39996() As String
        Get
            Return Resources.GetString("R39996", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39997() As String
        Get
            Return Resources.GetString("R39997", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39998() As String
        Get
            Return Resources.GetString("R39998", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message39999() As String
        Get
            Return Resources.GetString("R39999", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Text ordering puts Message4 after Message39999, because 4 sorts after 3. It then puts
    ''' Message4 before Message40, since "Message4" is a prefix of "Message40". A new single-digit
    ''' or two-digit key belongs at the point where its text sorts, not next to its numeric
    ''' neighbours.
    ''' </summary>
    Friend Shared ReadOnly Property Message4() As String
        Get
            Return Resources.GetString("R4", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40() As String
        Get
            Return Resources.GetString("R40", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40100() As String
        Get
            Return Resources.GetString("R40100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40101() As String
        Get
            Return Resources.GetString("R40101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40102() As String
        Get
            Return Resources.GetString("R40102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40700() As String
        Get
            Return Resources.GetString("R40700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40701() As String
        Get
            Return Resources.GetString("R40701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40702() As String
        Get
            Return Resources.GetString("R40702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40703() As String
        Get
            Return Resources.GetString("R40703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40704() As String
        Get
            Return Resources.GetString("R40704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40705() As String
        Get
            Return Resources.GetString("R40705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40706() As String
        Get
            Return Resources.GetString("R40706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40707() As String
        Get
            Return Resources.GetString("R40707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40708() As String
        Get
            Return Resources.GetString("R40708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40709() As String
        Get
            Return Resources.GetString("R40709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40710() As String
        Get
            Return Resources.GetString("R40710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40711() As String
        Get
            Return Resources.GetString("R40711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40712() As String
        Get
            Return Resources.GetString("R40712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40713() As String
        Get
            Return Resources.GetString("R40713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40714() As String
        Get
            Return Resources.GetString("R40714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40715() As String
        Get
            Return Resources.GetString("R40715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40716() As String
        Get
            Return Resources.GetString("R40716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40717() As String
        Get
            Return Resources.GetString("R40717", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40718() As String
        Get
            Return Resources.GetString("R40718", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message40719() As String
        Get
            Return Resources.GetString("R40719", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message41 comes before Message41400 for the same prefix reason. Message42, Message43 and
    ''' Message44 sit ahead of their five-digit neighbours by the same rule.
    ''' </summary>
    Friend Shared ReadOnly Property Message41() As String
        Get
            Return Resources.GetString("R41", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41400() As String
        Get
            Return Resources.GetString("R41400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41401() As String
        Get
            Return Resources.GetString("R41401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41402() As String
        Get
            Return Resources.GetString("R41402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41403() As String
        Get
            Return Resources.GetString("R41403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41404() As String
        Get
            Return Resources.GetString("R41404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41700() As String
        Get
            Return Resources.GetString("R41700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41701() As String
        Get
            Return Resources.GetString("R41701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41702() As String
        Get
            Return Resources.GetString("R41702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41703() As String
        Get
            Return Resources.GetString("R41703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41704() As String
        Get
            Return Resources.GetString("R41704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41705() As String
        Get
            Return Resources.GetString("R41705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41706() As String
        Get
            Return Resources.GetString("R41706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41707() As String
        Get
            Return Resources.GetString("R41707", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41708() As String
        Get
            Return Resources.GetString("R41708", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41709() As String
        Get
            Return Resources.GetString("R41709", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41710() As String
        Get
            Return Resources.GetString("R41710", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41711() As String
        Get
            Return Resources.GetString("R41711", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41712() As String
        Get
            Return Resources.GetString("R41712", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41713() As String
        Get
            Return Resources.GetString("R41713", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41714() As String
        Get
            Return Resources.GetString("R41714", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41715() As String
        Get
            Return Resources.GetString("R41715", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message41716() As String
        Get
            Return Resources.GetString("R41716", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42() As String
        Get
            Return Resources.GetString("R42", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42000() As String
        Get
            Return Resources.GetString("R42000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42001() As String
        Get
            Return Resources.GetString("R42001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42002() As String
        Get
            Return Resources.GetString("R42002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42003() As String
        Get
            Return Resources.GetString("R42003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42004() As String
        Get
            Return Resources.GetString("R42004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42005() As String
        Get
            Return Resources.GetString("R42005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42006() As String
        Get
            Return Resources.GetString("R42006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42007() As String
        Get
            Return Resources.GetString("R42007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42008() As String
        Get
            Return Resources.GetString("R42008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42021() As String
        Get
            Return Resources.GetString("R42021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42022() As String
        Get
            Return Resources.GetString("R42022", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42023() As String
        Get
            Return Resources.GetString("R42023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42024() As String
        Get
            Return Resources.GetString("R42024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42025() As String
        Get
            Return Resources.GetString("R42025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42026() As String
        Get
            Return Resources.GetString("R42026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42027() As String
        Get
            Return Resources.GetString("R42027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42028() As String
        Get
            Return Resources.GetString("R42028", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42029() As String
        Get
            Return Resources.GetString("R42029", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42030() As String
        Get
            Return Resources.GetString("R42030", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42031() As String
        Get
            Return Resources.GetString("R42031", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42032() As String
        Get
            Return Resources.GetString("R42032", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42033() As String
        Get
            Return Resources.GetString("R42033", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42034() As String
        Get
            Return Resources.GetString("R42034", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42035() As String
        Get
            Return Resources.GetString("R42035", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42900() As String
        Get
            Return Resources.GetString("R42900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42901() As String
        Get
            Return Resources.GetString("R42901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42902() As String
        Get
            Return Resources.GetString("R42902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42903() As String
        Get
            Return Resources.GetString("R42903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42904() As String
        Get
            Return Resources.GetString("R42904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42905() As String
        Get
            Return Resources.GetString("R42905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42906() As String
        Get
            Return Resources.GetString("R42906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42907() As String
        Get
            Return Resources.GetString("R42907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42908() As String
        Get
            Return Resources.GetString("R42908", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42909() As String
        Get
            Return Resources.GetString("R42909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42910() As String
        Get
            Return Resources.GetString("R42910", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42911() As String
        Get
            Return Resources.GetString("R42911", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42912() As String
        Get
            Return Resources.GetString("R42912", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42913() As String
        Get
            Return Resources.GetString("R42913", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message42914() As String
        Get
            Return Resources.GetString("R42914", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43() As String
        Get
            Return Resources.GetString("R43", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43300() As String
        Get
            Return Resources.GetString("R43300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43301() As String
        Get
            Return Resources.GetString("R43301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43302() As String
        Get
            Return Resources.GetString("R43302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43303() As String
        Get
            Return Resources.GetString("R43303", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43304() As String
        Get
            Return Resources.GetString("R43304", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43305() As String
        Get
            Return Resources.GetString("R43305", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43306() As String
        Get
            Return Resources.GetString("R43306", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43307() As String
        Get
            Return Resources.GetString("R43307", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43308() As String
        Get
            Return Resources.GetString("R43308", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43309() As String
        Get
            Return Resources.GetString("R43309", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43310() As String
        Get
            Return Resources.GetString("R43310", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43311() As String
        Get
            Return Resources.GetString("R43311", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43312() As String
        Get
            Return Resources.GetString("R43312", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43313() As String
        Get
            Return Resources.GetString("R43313", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43314() As String
        Get
            Return Resources.GetString("R43314", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43315() As String
        Get
            Return Resources.GetString("R43315", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43316() As String
        Get
            Return Resources.GetString("R43316", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43317() As String
        Get
            Return Resources.GetString("R43317", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43318() As String
        Get
            Return Resources.GetString("R43318", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43319() As String
        Get
            Return Resources.GetString("R43319", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message43320() As String
        Get
            Return Resources.GetString("R43320", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44() As String
        Get
            Return Resources.GetString("R44", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Message44123 falls between Message44 and Message44200 because its text sorts there:
    ''' "Message44" is its prefix, and 1 sorts before 2.
    ''' </summary>
    Friend Shared ReadOnly Property Message44123() As String
        Get
            Return Resources.GetString("R44123", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44200() As String
        Get
            Return Resources.GetString("R44200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44201() As String
        Get
            Return Resources.GetString("R44201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44202() As String
        Get
            Return Resources.GetString("R44202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44203() As String
        Get
            Return Resources.GetString("R44203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44204() As String
        Get
            Return Resources.GetString("R44204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44205() As String
        Get
            Return Resources.GetString("R44205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44206() As String
        Get
            Return Resources.GetString("R44206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44207() As String
        Get
            Return Resources.GetString("R44207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44208() As String
        Get
            Return Resources.GetString("R44208", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44209() As String
        Get
            Return Resources.GetString("R44209", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44210() As String
        Get
            Return Resources.GetString("R44210", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44211() As String
        Get
            Return Resources.GetString("R44211", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44212() As String
        Get
            Return Resources.GetString("R44212", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44218() As String
        Get
            Return Resources.GetString("R44218", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44219() As String
        Get
            Return Resources.GetString("R44219", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44220() As String
        Get
            Return Resources.GetString("R44220", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44221() As String
        Get
            Return Resources.GetString("R44221", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44222() As String
        Get
            Return Resources.GetString("R44222", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44223() As String
        Get
            Return Resources.GetString("R44223", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44224() As String
        Get
            Return Resources.GetString("R44224", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44226() As String
        Get
            Return Resources.GetString("R44226", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44227() As String
        Get
            Return Resources.GetString("R44227", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44228() As String
        Get
            Return Resources.GetString("R44228", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44229() As String
        Get
            Return Resources.GetString("R44229", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44230() As String
        Get
            Return Resources.GetString("R44230", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44231() As String
        Get
            Return Resources.GetString("R44231", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44232() As String
        Get
            Return Resources.GetString("R44232", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44233() As String
        Get
            Return Resources.GetString("R44233", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44235() As String
        Get
            Return Resources.GetString("R44235", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44236() As String
        Get
            Return Resources.GetString("R44236", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44237() As String
        Get
            Return Resources.GetString("R44237", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44239() As String
        Get
            Return Resources.GetString("R44239", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44240() As String
        Get
            Return Resources.GetString("R44240", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44241() As String
        Get
            Return Resources.GetString("R44241", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44242() As String
        Get
            Return Resources.GetString("R44242", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44400() As String
        Get
            Return Resources.GetString("R44400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44401() As String
        Get
            Return Resources.GetString("R44401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44402() As String
        Get
            Return Resources.GetString("R44402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44404() As String
        Get
            Return Resources.GetString("R44404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44405() As String
        Get
            Return Resources.GetString("R44405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44406() As String
        Get
            Return Resources.GetString("R44406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44407() As String
        Get
            Return Resources.GetString("R44407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44408() As String
        Get
            Return Resources.GetString("R44408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44409() As String
        Get
            Return Resources.GetString("R44409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44410() As String
        Get
            Return Resources.GetString("R44410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44411() As String
        Get
            Return Resources.GetString("R44411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44412() As String
        Get
            Return Resources.GetString("R44412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44413() As String
        Get
            Return Resources.GetString("R44413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44414() As String
        Get
            Return Resources.GetString("R44414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44415() As String
        Get
            Return Resources.GetString("R44415", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44416() As String
        Get
            Return Resources.GetString("R44416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44417() As String
        Get
            Return Resources.GetString("R44417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44418() As String
        Get
            Return Resources.GetString("R44418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44419() As String
        Get
            Return Resources.GetString("R44419", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44420() As String
        Get
            Return Resources.GetString("R44420", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44421() As String
        Get
            Return Resources.GetString("R44421", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44422() As String
        Get
            Return Resources.GetString("R44422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44423() As String
        Get
            Return Resources.GetString("R44423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44424() As String
        Get
            Return Resources.GetString("R44424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44425() As String
        Get
            Return Resources.GetString("R44425", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44426() As String
        Get
            Return Resources.GetString("R44426", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44431() As String
        Get
            Return Resources.GetString("R44431", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44433() As String
        Get
            Return Resources.GetString("R44433", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44434() As String
        Get
            Return Resources.GetString("R44434", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44435() As String
        Get
            Return Resources.GetString("R44435", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44436() As String
        Get
            Return Resources.GetString("R44436", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44437() As String
        Get
            Return Resources.GetString("R44437", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44438() As String
        Get
            Return Resources.GetString("R44438", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44439() As String
        Get
            Return Resources.GetString("R44439", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44440() As String
        Get
            Return Resources.GetString("R44440", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44441() As String
        Get
            Return Resources.GetString("R44441", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44443() As String
        Get
            Return Resources.GetString("R44443", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44444() As String
        Get
            Return Resources.GetString("R44444", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44445() As String
        Get
            Return Resources.GetString("R44445", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44446() As String
        Get
            Return Resources.GetString("R44446", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44447() As String
        Get
            Return Resources.GetString("R44447", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44448() As String
        Get
            Return Resources.GetString("R44448", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44450() As String
        Get
            Return Resources.GetString("R44450", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44451() As String
        Get
            Return Resources.GetString("R44451", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44452() As String
        Get
            Return Resources.GetString("R44452", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44454() As String
        Get
            Return Resources.GetString("R44454", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44455() As String
        Get
            Return Resources.GetString("R44455", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44456() As String
        Get
            Return Resources.GetString("R44456", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44458() As String
        Get
            Return Resources.GetString("R44458", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44459() As String
        Get
            Return Resources.GetString("R44459", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44460() As String
        Get
            Return Resources.GetString("R44460", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44461() As String
        Get
            Return Resources.GetString("R44461", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44462() As String
        Get
            Return Resources.GetString("R44462", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44463() As String
        Get
            Return Resources.GetString("R44463", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44464() As String
        Get
            Return Resources.GetString("R44464", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44465() As String
        Get
            Return Resources.GetString("R44465", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44466() As String
        Get
            Return Resources.GetString("R44466", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44467() As String
        Get
            Return Resources.GetString("R44467", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44468() As String
        Get
            Return Resources.GetString("R44468", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44469() As String
        Get
            Return Resources.GetString("R44469", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44470() As String
        Get
            Return Resources.GetString("R44470", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44471() As String
        Get
            Return Resources.GetString("R44471", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44472() As String
        Get
            Return Resources.GetString("R44472", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44473() As String
        Get
            Return Resources.GetString("R44473", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44474() As String
        Get
            Return Resources.GetString("R44474", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44475() As String
        Get
            Return Resources.GetString("R44475", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44476() As String
        Get
            Return Resources.GetString("R44476", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44478() As String
        Get
            Return Resources.GetString("R44478", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44479() As String
        Get
            Return Resources.GetString("R44479", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44480() As String
        Get
            Return Resources.GetString("R44480", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44481() As String
        Get
            Return Resources.GetString("R44481", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44482() As String
        Get
            Return Resources.GetString("R44482", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44483() As String
        Get
            Return Resources.GetString("R44483", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Message44484() As String
        Get
            Return Resources.GetString("R44484", _resourceCulture)
        End Get
    End Property
End Class
