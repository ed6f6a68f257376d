Partial Friend Class ResourceStrings

    ''' <summary>
    ''' Each property is a read-only wrapper whose key is the letter R followed by the digits in its
    ''' own name. For example, Resource44485 reads "R44485". Renaming the property or editing the
    ''' literal alone breaks that pairing. The lookup then asks for a key the resource data may not
    ''' contain.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44485() As String
        Get
            ' Nothing is cached here, and every read performs a fresh lookup. A change to the
            ' culture field therefore shows up on the next read of any property. The lookup cost
            ' is paid on every access, so a caller reading the same message repeatedly can hold it
            ' in a local.
            Return Resources.GetString("R44485", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From here the keys form numbered runs, such as 44601 to 44611, 44701 to 44704 and 44801 to
    ''' 44803. The runs are not contiguous. The next number in a run is not a safe guess for a key
    ''' that has no property here.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44601() As String
        Get
            ' "R44601" follows "R44485" because the first character where the two keys differ is
            ' the fourth, and '6' sorts after '4'. The 446 run therefore starts directly below the
            ' lone 444 key.
            Return Resources.GetString("R44601", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The compiler never compares a property name with its literal. Resource44602 returning
    ''' "R44603" would build cleanly and quietly hand callers the neighbouring message.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44602() As String
        Get
            ' No parameters reach this getter, so there is no caller input to check. The lookup
            ' receives only the fixed key and whatever _resourceCulture holds at that moment.
            Return Resources.GetString("R44602", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Because the property is Shared, callers read it through the class name without creating an
    ''' instance. Friend keeps it out of reach of code outside the declaring assembly.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44603() As String
        Get
            ' The lookup result goes back unchanged. Nothing here trims it, formats it, tests it
            ' for Nothing or substitutes a default, so callers receive exactly what the lookup
            ' supplies.
            Return Resources.GetString("R44603", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' There is no Try block, so an exception raised inside the lookup passes straight out to
    ''' whichever code read Resource44604.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44604() As String
        Get
            ' The key is written as a literal rather than assembled from a number, so a text
            ' search for "R44604" leads directly to this getter.
            Return Resources.GetString("R44604", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44605 is the fifth of the eleven entries R44601 to R44611.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44605() As String
        Get
            ' If the resource text holds format placeholders, filling them is left to the caller,
            ' since no formatting arguments are applied on this path.
            Return Resources.GetString("R44605", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44606 is the midpoint of the 446 run, with five entries before it and five after it.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44606() As String
        Get
            ' For keys of equal length, text order and numeric order agree. "R44606" and "R44607"
            ' differ only in their last character, '6' before '7', just as 44606 is less than
            ' 44607.
            Return Resources.GetString("R44606", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Renaming Resource44607 breaks its callers at compile time. Editing only the literal keeps
    ''' them compiling and changes which message they get at run time.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44607() As String
        Get
            ' The getter changes no state of its own. Reading this property or any neighbour has
            ' no effect on what later reads return, so the properties can be read in any order.
            Return Resources.GetString("R44607", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44608() As String
        Get
            ' The zero inside "R44608" keeps the key six characters long like the rest of the run,
            ' and that equal length is what keeps its text position equal to its numeric position.
            Return Resources.GetString("R44608", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44609 is the last entry of the 446 run below 10, and the run then continues in the
    ''' 10s.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44609() As String
        Get
            ' From "R44609" to "R44610" the first difference is the fifth character, '0' against
            ' '1', so the 10s also come after the single digits in text order.
            Return Resources.GetString("R44609", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' ReadOnly with only a Get accessor means an assignment to Resource44610 fails to compile
    ''' rather than failing at run time.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44610() As String
        Get
            ' The property takes no culture argument. A caller that needs this message in a
            ' culture other than the one in _resourceCulture cannot get it through this property.
            Return Resources.GetString("R44610", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44611 closes the 446 run. A new R44612 would belong directly below it and above
    ''' Resource44701.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44611() As String
        Get
            ' "R44611" sorts before "R44701" because the fourth character decides, '6' before '7',
            ' whatever digits follow it.
            Return Resources.GetString("R44611", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 447 run holds four entries, R44701 to R44704. Like the 446 and 448 runs, it begins at 01
    ''' with no 00 entry.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44701() As String
        Get
            ' Whatever the lookup returns for a key the resource data lacks is what the caller
            ' sees, because the getter adds no check between the lookup and the Return.
            Return Resources.GetString("R44701", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44702 is the second of the four 447 entries.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44702() As String
        Get
            Return Resources.GetString("R44702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44703() As String
        Get
            ' Keys in the 447 run share the prefix "R447", so only their last two characters
            ' decide their order among themselves.
            Return Resources.GetString("R44703", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44704 ends the four-entry 447 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44704() As String
        Get
            ' "R44704" gives way to "R44801" at the fourth character, '7' against '8'.
            Return Resources.GetString("R44704", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' With three entries, R44801 to R44803, the 448 run is the shortest of the runs between R44601
    ''' and R44911.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44801() As String
        Get
            Return Resources.GetString("R44801", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44802 is the middle entry of the three-entry 448 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44802() As String
        Get
            Return Resources.GetString("R44802", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44803 ends the 448 run. The next key, R44900, opens the 449 run at its 00 entry.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44803() As String
        Get
            ' "R44803" precedes "R44900" because the fourth character decides, '8' before '9'.
            Return Resources.GetString("R44803", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The run starting at R44900 continues at R44902 with no R44901 between them. A Resource44901
    ''' would only return a message if the resource data also holds that key.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44900() As String
        Get
            ' Unlike the 446, 447 and 448 runs, the 449 run has a 00 entry, so R44900 is its first
            ' key in text order.
            Return Resources.GetString("R44900", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Counting R44900, the 449 run holds eleven keys, and R44902 to R44911 supply ten of them.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44902() As String
        Get
            ' The key here is "R44902". A property added for R44901 would sit between
            ' Resource44900 and this one.
            Return Resources.GetString("R44902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44903() As String
        Get
            Return Resources.GetString("R44903", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Counting R44900, Resource44904 is the fourth of the eleven keys in the 449 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44904() As String
        Get
            Return Resources.GetString("R44904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44905() As String
        Get
            Return Resources.GetString("R44905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44906() As String
        Get
            Return Resources.GetString("R44906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44907() As String
        Get
            Return Resources.GetString("R44907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44908() As String
        Get
            Return Resources.GetString("R44908", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44909 is the last entry of the 449 run below 10.
    ''' </summary>
    Friend Shared ReadOnly Property Resource44909() As String
        Get
            ' "R44909" and "R44910" first differ at the fifth character, '0' against '1', which
            ' places the 10s after the single digits.
            Return Resources.GetString("R44909", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource44910() As String
        Get
            Return Resources.GetString("R44910", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource44911 is the last key here that begins with "R44".
    ''' </summary>
    Friend Shared ReadOnly Property Resource44911() As String
        Get
            ' Against "R45", the third character decides, '4' before '5', so R45 comes after
            ' R44911 even though R45 is the shorter key.
            Return Resources.GetString("R44911", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The properties are listed in ordinal text order of their keys, not numeric order. "R45"
    ''' sorts after "R44911" and before "R4501" because the comparison runs out of characters in the
    ''' shorter key first. A new property goes where its key sorts as text.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45() As String
        Get
            ' Resource45 reads the key "R45", which has only two digits. It is a key in its own
            ' right, not a shorthand for any of the R45xxx keys below it.
            Return Resources.GetString("R45", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The four-digit keys R4501 to R4517 come before the five-digit R45201 for the same reason.
    ''' Comparing "4501" with "4520" character by character puts 4501 first, even though 45201 is
    ''' numerically far larger.
    ''' </summary>
    Friend Shared ReadOnly Property Resource4501() As String
        Get
            ' "R4501" is one character shorter than the six-character keys around it. It still
            ' sits among them because ordering looks at characters one by one, not at length.
            Return Resources.GetString("R4501", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Read as numbers, 4502 is below 44485. A numeric sort would lift the four-digit keys R4501 to
    ''' R4517 to the very top, ahead of Resource44485.
    ''' </summary>
    Friend Shared ReadOnly Property Resource4502() As String
        Get
            Return Resources.GetString("R4502", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The four-digit run jumps from R4502 to R4506. R4503 to R4505 have no properties here.
    ''' </summary>
    Friend Shared ReadOnly Property Resource4506() As String
        Get
            ' After R4506 the four-digit keys skip again, to R4509.
            Return Resources.GetString("R4506", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R4507 and R4508 have no properties here. The twelve four-digit keys therefore form three
    ''' pieces: R4501 to R4502, R4506 alone, and R4509 to R4517.
    ''' </summary>
    Friend Shared ReadOnly Property Resource4509() As String
        Get
            Return Resources.GetString("R4509", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' "R4509" precedes "R4510" because the fourth character decides, '0' before '1'. Both keys
    ''' have four digits, so numeric order agrees.
    ''' </summary>
    Friend Shared ReadOnly Property Resource4510() As String
        Get
            Return Resources.GetString("R4510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource4511() As String
        Get
            Return Resources.GetString("R4511", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource4512 reads "R4512", which is a different key from any five-digit key that shares its
    ''' digits, such as R45120 or R45012.
    ''' </summary>
    Friend Shared ReadOnly Property Resource4512() As String
        Get
            Return Resources.GetString("R4512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource4513() As String
        Get
            Return Resources.GetString("R4513", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource4514() As String
        Get
            Return Resources.GetString("R4514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource4515() As String
        Get
            Return Resources.GetString("R4515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource4516() As String
        Get
            Return Resources.GetString("R4516", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource4517 is the last four-digit key, ending the unbroken stretch of nine from R4509.
    ''' </summary>
    Friend Shared ReadOnly Property Resource4517() As String
        Get
            ' "R4517" sorts before "R45201" because the fourth character decides, '1' before '2'.
            ' Length only matters when one key is a prefix of the other.
            Return Resources.GetString("R4517", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R45201 is the only key in the 452 group. The next group starts at R45301.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45201() As String
        Get
            ' No key from R45202 to R45300 has a property here, so a new 452 key would go between
            ' this property and Resource45301.
            Return Resources.GetString("R45201", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 453 run has four entries, R45301 to R45304, and starts at 01.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45301() As String
        Get
            ' "R45201" and "R45301" first differ at the fourth character, '2' against '3', which
            ' places the 453 run after the lone 452 key.
            Return Resources.GetString("R45301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45302() As String
        Get
            Return Resources.GetString("R45302", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45303() As String
        Get
            Return Resources.GetString("R45303", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45304 ends the 453 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45304() As String
        Get
            Return Resources.GetString("R45304", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 454 group opens at R45400 and resumes at R45402, with no R45401 between them.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45400() As String
        Get
            ' R45400 is the only 00 key between R45201 and R45900. The 453, 455, 456 and 457 runs
            ' all begin at 01.
            Return Resources.GetString("R45400", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Counting R45400, the 454 group has thirty-one keys, thirty of them from R45402 to R45431.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45402() As String
        Get
            Return Resources.GetString("R45402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45403() As String
        Get
            Return Resources.GetString("R45403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45404() As String
        Get
            Return Resources.GetString("R45404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45405() As String
        Get
            Return Resources.GetString("R45405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45406() As String
        Get
            Return Resources.GetString("R45406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45407() As String
        Get
            Return Resources.GetString("R45407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45408() As String
        Get
            Return Resources.GetString("R45408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45409() As String
        Get
            Return Resources.GetString("R45409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45410() As String
        Get
            ' "R45409" and "R45410" first differ at the fifth character, '0' against '1', so the
            ' 10s follow the single digits.
            Return Resources.GetString("R45410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45411() As String
        Get
            Return Resources.GetString("R45411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45412() As String
        Get
            Return Resources.GetString("R45412", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45413() As String
        Get
            Return Resources.GetString("R45413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45414() As String
        Get
            Return Resources.GetString("R45414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45415() As String
        Get
            Return Resources.GetString("R45415", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45416 is the middle key of the 454 group, with fifteen keys on each side: R45400 and
    ''' R45402 to R45415 before it, R45417 to R45431 after it.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45416() As String
        Get
            Return Resources.GetString("R45416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45417() As String
        Get
            Return Resources.GetString("R45417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45418() As String
        Get
            Return Resources.GetString("R45418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45419() As String
        Get
            Return Resources.GetString("R45419", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45420() As String
        Get
            ' "R45419" and "R45420" first differ at the fifth character, '1' against '2', which
            ' puts the 20s after the 10s.
            Return Resources.GetString("R45420", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45421() As String
        Get
            Return Resources.GetString("R45421", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45422() As String
        Get
            Return Resources.GetString("R45422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45423() As String
        Get
            Return Resources.GetString("R45423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45424() As String
        Get
            Return Resources.GetString("R45424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45425() As String
        Get
            Return Resources.GetString("R45425", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45426() As String
        Get
            Return Resources.GetString("R45426", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45427() As String
        Get
            Return Resources.GetString("R45427", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45428() As String
        Get
            Return Resources.GetString("R45428", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45429() As String
        Get
            Return Resources.GetString("R45429", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45430() As String
        Get
            ' From "R45429" to "R45430" the fifth character decides, '2' against '3'.
            Return Resources.GetString("R45430", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45431 closes the 454 group.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45431() As String
        Get
            ' "R45431" precedes "R45501" at the fourth character, '4' before '5'.
            Return Resources.GetString("R45431", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 455 group is the longest contiguous run here, R45501 to R45557 with no gaps. A property
    ''' inserted inside it must keep that text order.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45501() As String
        Get
            ' Fifty-seven keys make up the 455 run, one for each number from 45501 to 45557.
            Return Resources.GetString("R45501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45502() As String
        Get
            Return Resources.GetString("R45502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45503() As String
        Get
            Return Resources.GetString("R45503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45504() As String
        Get
            Return Resources.GetString("R45504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45505() As String
        Get
            Return Resources.GetString("R45505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45506() As String
        Get
            Return Resources.GetString("R45506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45507() As String
        Get
            Return Resources.GetString("R45507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45508() As String
        Get
            Return Resources.GetString("R45508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45509() As String
        Get
            Return Resources.GetString("R45509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45510() As String
        Get
            Return Resources.GetString("R45510", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45511() As String
        Get
            ' All keys from R45501 to R45557 share both their length and the "R455" prefix, so
            ' sorting them as text lists them in the same order as sorting them as numbers.
            Return Resources.GetString("R45511", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45512() As String
        Get
            Return Resources.GetString("R45512", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45513() As String
        Get
            Return Resources.GetString("R45513", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Visual Basic matches identifiers without regard to case, so resource45514 in calling code
    ''' resolves to this property. The key literal still reaches the lookup exactly as written, with
    ''' its upper-case R.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45514() As String
        Get
            Return Resources.GetString("R45514", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45515() As String
        Get
            Return Resources.GetString("R45515", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45516() As String
        Get
            Return Resources.GetString("R45516", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45517() As String
        Get
            Return Resources.GetString("R45517", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45518() As String
        Get
            Return Resources.GetString("R45518", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45519() As String
        Get
            Return Resources.GetString("R45519", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45520() As String
        Get
            Return Resources.GetString("R45520", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45521() As String
        Get
            Return Resources.GetString("R45521", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45522() As String
        Get
            Return Resources.GetString("R45522", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45523() As String
        Get
            Return Resources.GetString("R45523", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45524() As String
        Get
            Return Resources.GetString("R45524", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45525() As String
        Get
            Return Resources.GetString("R45525", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45526() As String
        Get
            Return Resources.GetString("R45526", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45527() As String
        Get
            Return Resources.GetString("R45527", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45528() As String
        Get
            Return Resources.GetString("R45528", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45529 is the middle of the fifty-seven 455 keys, with twenty-eight on each side.
    ''' Callers may read it as Resource45529 or Resource45529(), since the property takes no
    ''' arguments.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45529() As String
        Get
            Return Resources.GetString("R45529", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45530() As String
        Get
            Return Resources.GetString("R45530", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45531() As String
        Get
            Return Resources.GetString("R45531", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45532() As String
        Get
            Return Resources.GetString("R45532", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45533() As String
        Get
            Return Resources.GetString("R45533", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45534() As String
        Get
            Return Resources.GetString("R45534", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45535() As String
        Get
            Return Resources.GetString("R45535", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45536() As String
        Get
            Return Resources.GetString("R45536", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45537() As String
        Get
            Return Resources.GetString("R45537", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45538() As String
        Get
            Return Resources.GetString("R45538", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45539() As String
        Get
            Return Resources.GetString("R45539", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45540() As String
        Get
            Return Resources.GetString("R45540", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45541 takes its text from the same lookup call shape as every neighbour, so changing
    ''' the lookup for one property means changing each of them separately.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45541() As String
        Get
            Return Resources.GetString("R45541", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45542() As String
        Get
            Return Resources.GetString("R45542", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45543() As String
        Get
            Return Resources.GetString("R45543", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45544() As String
        Get
            Return Resources.GetString("R45544", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45545() As String
        Get
            Return Resources.GetString("R45545", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45546() As String
        Get
            Return Resources.GetString("R45546", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45547() As String
        Get
            Return Resources.GetString("R45547", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45548() As String
        Get
            Return Resources.GetString("R45548", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45549() As String
        Get
            Return Resources.GetString("R45549", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45550() As String
        Get
            ' R45550 belongs to the unbroken 455 run. It does not start a separate 50 block like
            ' the ones from the 46300s onward.
            Return Resources.GetString("R45550", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45551() As String
        Get
            Return Resources.GetString("R45551", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45552() As String
        Get
            Return Resources.GetString("R45552", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45553() As String
        Get
            Return Resources.GetString("R45553", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45554() As String
        Get
            Return Resources.GetString("R45554", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45555() As String
        Get
            Return Resources.GetString("R45555", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45556() As String
        Get
            Return Resources.GetString("R45556", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45557 ends the 455 run, and no key from 45558 to 45600 has a property here.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45557() As String
        Get
            ' "R45557" precedes "R45601" because the fourth character decides, '5' before '6'.
            Return Resources.GetString("R45557", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 456 run has fifteen entries, R45601 to R45615, with no 00 entry and no 50 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45601() As String
        Get
            Return Resources.GetString("R45601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45602() As String
        Get
            Return Resources.GetString("R45602", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45603() As String
        Get
            Return Resources.GetString("R45603", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45604() As String
        Get
            Return Resources.GetString("R45604", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45605() As String
        Get
            Return Resources.GetString("R45605", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45606() As String
        Get
            Return Resources.GetString("R45606", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45607() As String
        Get
            Return Resources.GetString("R45607", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45608 is the middle of the 456 run, with seven entries on each side.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45608() As String
        Get
            Return Resources.GetString("R45608", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45609() As String
        Get
            Return Resources.GetString("R45609", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45610() As String
        Get
            Return Resources.GetString("R45610", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45611() As String
        Get
            Return Resources.GetString("R45611", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45612() As String
        Get
            Return Resources.GetString("R45612", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45613() As String
        Get
            Return Resources.GetString("R45613", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45614() As String
        Get
            Return Resources.GetString("R45614", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45615 ends the 456 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45615() As String
        Get
            ' "R45615" precedes "R45701" at the fourth character, '6' before '7'.
            Return Resources.GetString("R45615", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 457 run has eight entries, R45701 to R45708.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45701() As String
        Get
            Return Resources.GetString("R45701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45702() As String
        Get
            Return Resources.GetString("R45702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45703() As String
        Get
            Return Resources.GetString("R45703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45704() As String
        Get
            Return Resources.GetString("R45704", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45705() As String
        Get
            Return Resources.GetString("R45705", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45706() As String
        Get
            Return Resources.GetString("R45706", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45707() As String
        Get
            Return Resources.GetString("R45707", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45708 ends the 457 run. No key here falls in the 458 hundred, so the 459 run follows
    ''' directly.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45708() As String
        Get
            ' "R45708" precedes "R45900" at the fourth character, '7' before '9', and any 458 key
            ' would slot between them.
            Return Resources.GetString("R45708", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 459 group starts at R45900, unlike the 456 and 457 groups, which start at their 01
    ''' entry.
    ''' </summary>
    Friend Shared ReadOnly Property Resource45900() As String
        Get
            ' The 459 run has ten keys, R45900 to R45909, with no number skipped.
            Return Resources.GetString("R45900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45901() As String
        Get
            Return Resources.GetString("R45901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45902() As String
        Get
            Return Resources.GetString("R45902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45903() As String
        Get
            Return Resources.GetString("R45903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45904() As String
        Get
            Return Resources.GetString("R45904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45905() As String
        Get
            Return Resources.GetString("R45905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45906() As String
        Get
            Return Resources.GetString("R45906", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45907() As String
        Get
            Return Resources.GetString("R45907", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource45908() As String
        Get
            Return Resources.GetString("R45908", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource45909 is the last key here that begins with "R45".
    ''' </summary>
    Friend Shared ReadOnly Property Resource45909() As String
        Get
            ' Against "R46", the third character decides, '5' before '6', so the two-digit key
            ' follows R45909.
            Return Resources.GetString("R45909", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R46 sits before R46000 for the same text-order reason as R45. The two-digit key sorts ahead
    ''' of every longer key that shares its prefix.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46() As String
        Get
            ' Resource46 reads "R46", which is a separate key from every R46xxx key below it.
            Return Resources.GetString("R46", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 460 run, R46000 to R46035, has thirty-six keys and begins at its 00 entry.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46000() As String
        Get
            ' Within the 460 run only the fifth and sixth characters vary, so "R46000" to "R46035"
            ' fall in text order exactly as they do numerically.
            Return Resources.GetString("R46000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46001() As String
        Get
            Return Resources.GetString("R46001", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46002() As String
        Get
            Return Resources.GetString("R46002", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46003() As String
        Get
            Return Resources.GetString("R46003", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46004() As String
        Get
            Return Resources.GetString("R46004", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46005() As String
        Get
            Return Resources.GetString("R46005", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46006() As String
        Get
            Return Resources.GetString("R46006", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46007() As String
        Get
            Return Resources.GetString("R46007", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46008() As String
        Get
            Return Resources.GetString("R46008", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46009() As String
        Get
            Return Resources.GetString("R46009", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46010 begins the 10s of the 460 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46010() As String
        Get
            ' "R46009" and "R46010" first differ at the fifth character, '0' against '1'.
            Return Resources.GetString("R46010", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46011() As String
        Get
            Return Resources.GetString("R46011", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46012() As String
        Get
            Return Resources.GetString("R46012", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46013() As String
        Get
            Return Resources.GetString("R46013", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46014() As String
        Get
            Return Resources.GetString("R46014", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46015() As String
        Get
            Return Resources.GetString("R46015", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46016() As String
        Get
            Return Resources.GetString("R46016", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46017() As String
        Get
            Return Resources.GetString("R46017", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46018() As String
        Get
            Return Resources.GetString("R46018", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46019() As String
        Get
            Return Resources.GetString("R46019", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46020() As String
        Get
            Return Resources.GetString("R46020", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46021() As String
        Get
            Return Resources.GetString("R46021", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46022() As String
        Get
            Return Resources.GetString("R46022", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Besides its fixed key, the getter's only inputs are the Resources member and
    ''' _resourceCulture. Nothing else in the class affects what Resource46023 returns.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46023() As String
        Get
            Return Resources.GetString("R46023", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46024() As String
        Get
            Return Resources.GetString("R46024", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46025() As String
        Get
            Return Resources.GetString("R46025", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46026() As String
        Get
            Return Resources.GetString("R46026", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46027() As String
        Get
            Return Resources.GetString("R46027", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46028() As String
        Get
            Return Resources.GetString("R46028", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46029() As String
        Get
            Return Resources.GetString("R46029", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46030() As String
        Get
            Return Resources.GetString("R46030", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46031() As String
        Get
            Return Resources.GetString("R46031", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46032() As String
        Get
            Return Resources.GetString("R46032", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46033() As String
        Get
            Return Resources.GetString("R46033", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46034() As String
        Get
            Return Resources.GetString("R46034", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46035 ends the 460 run, and 46036 to 46099 have no properties here.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46035() As String
        Get
            ' "R46035" precedes "R46100" at the fourth character, '0' before '1'.
            Return Resources.GetString("R46035", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 461 group holds only R46100 to R46104. The 462 group that follows splits into two runs.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46100() As String
        Get
            ' R46100 to R46104 make five keys starting at 00, and the 461 hundred has no 50 run.
            Return Resources.GetString("R46100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46101() As String
        Get
            Return Resources.GetString("R46101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46102() As String
        Get
            Return Resources.GetString("R46102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46103() As String
        Get
            Return Resources.GetString("R46103", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46104() As String
        Get
            Return Resources.GetString("R46104", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The first run of the 462 group has ten keys, R46200 to R46209.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46200() As String
        Get
            ' "R46104" and "R46200" first differ at the fourth character, '1' against '2'.
            Return Resources.GetString("R46200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46201() As String
        Get
            Return Resources.GetString("R46201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46202() As String
        Get
            Return Resources.GetString("R46202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46203() As String
        Get
            Return Resources.GetString("R46203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46204() As String
        Get
            Return Resources.GetString("R46204", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46205() As String
        Get
            Return Resources.GetString("R46205", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46206() As String
        Get
            Return Resources.GetString("R46206", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46207() As String
        Get
            Return Resources.GetString("R46207", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46208() As String
        Get
            Return Resources.GetString("R46208", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46209 ends the first 462 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46209() As String
        Get
            Return Resources.GetString("R46209", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 462 group continues at R46240 after ending its first run at R46209. Keys 46210 to 46239
    ''' have no properties here.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46240() As String
        Get
            ' The second 462 run, R46240 to R46243, has four keys, giving the 462 hundred fourteen
            ' in total.
            Return Resources.GetString("R46240", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46241() As String
        Get
            Return Resources.GetString("R46241", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46242() As String
        Get
            Return Resources.GetString("R46242", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46243 ends the 462 hundred.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46243() As String
        Get
            ' "R46243" precedes "R46300" at the fourth character, '2' before '3'.
            Return Resources.GetString("R46243", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 463 hundred's 00 run has three keys, R46300 to R46302.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46300() As String
        Get
            Return Resources.GetString("R46300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46301() As String
        Get
            Return Resources.GetString("R46301", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46302() As String
        Get
            Return Resources.GetString("R46302", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' From the 46300s on, many groups use both a 00 run and a 50 run within the same hundred, for
    ''' example 46300 to 46302 and then 46350 to 46352. The 50 run is a separate block, not a
    ''' continuation of the 00 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46350() As String
        Get
            ' The 463 hundred's 50 run, R46350 to R46352, has three keys, the same count as its 00
            ' run.
            Return Resources.GetString("R46350", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46351() As String
        Get
            Return Resources.GetString("R46351", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46352() As String
        Get
            ' "R46352" precedes "R46400" at the fourth character, '3' before '4'.
            Return Resources.GetString("R46352", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 464 run, R46400 to R46426, has twenty-seven keys and no 50 run, so the 464 hundred does
    ''' not share the 00-and-50 layout of its neighbours.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46400() As String
        Get
            Return Resources.GetString("R46400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46401() As String
        Get
            Return Resources.GetString("R46401", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46402() As String
        Get
            Return Resources.GetString("R46402", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46403() As String
        Get
            Return Resources.GetString("R46403", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46404() As String
        Get
            Return Resources.GetString("R46404", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46405() As String
        Get
            Return Resources.GetString("R46405", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46406() As String
        Get
            Return Resources.GetString("R46406", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46407() As String
        Get
            Return Resources.GetString("R46407", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46408() As String
        Get
            Return Resources.GetString("R46408", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46409() As String
        Get
            Return Resources.GetString("R46409", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46410() As String
        Get
            ' "R46409" and "R46410" first differ at the fifth character, '0' against '1'.
            Return Resources.GetString("R46410", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46411() As String
        Get
            Return Resources.GetString("R46411", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46412() As String
        Get
            Return Resources.GetString("R46412", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46413 is the middle of the 464 run, with thirteen keys on each side.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46413() As String
        Get
            Return Resources.GetString("R46413", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46414() As String
        Get
            Return Resources.GetString("R46414", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46415() As String
        Get
            Return Resources.GetString("R46415", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46416() As String
        Get
            Return Resources.GetString("R46416", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46417() As String
        Get
            Return Resources.GetString("R46417", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46418() As String
        Get
            Return Resources.GetString("R46418", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46419() As String
        Get
            Return Resources.GetString("R46419", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46420() As String
        Get
            Return Resources.GetString("R46420", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46421() As String
        Get
            Return Resources.GetString("R46421", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46422() As String
        Get
            Return Resources.GetString("R46422", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46423() As String
        Get
            Return Resources.GetString("R46423", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46424() As String
        Get
            Return Resources.GetString("R46424", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46425() As String
        Get
            Return Resources.GetString("R46425", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46426 ends the 464 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46426() As String
        Get
            ' "R46426" precedes "R46500" at the fourth character, '4' before '5'.
            Return Resources.GetString("R46426", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 465 group runs R46500 to R46510 and then has a lone R46550.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46500() As String
        Get
            ' R46500 to R46510 gives the 465 hundred eleven keys before its lone 50 entry.
            Return Resources.GetString("R46500", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46501() As String
        Get
            Return Resources.GetString("R46501", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46502() As String
        Get
            Return Resources.GetString("R46502", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46503() As String
        Get
            Return Resources.GetString("R46503", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46504() As String
        Get
            Return Resources.GetString("R46504", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46505() As String
        Get
            Return Resources.GetString("R46505", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46506() As String
        Get
            Return Resources.GetString("R46506", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46507() As String
        Get
            Return Resources.GetString("R46507", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46508() As String
        Get
            Return Resources.GetString("R46508", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46509() As String
        Get
            Return Resources.GetString("R46509", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46510() As String
        Get
            ' "R46510" precedes "R46550" at the fifth character, '1' before '5'.
            Return Resources.GetString("R46510", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R46550 is the only key in the second half of the 465 hundred.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46550() As String
        Get
            Return Resources.GetString("R46550", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 466 hundred pairs a 00 run, R46600 to R46602, with a 50 run, R46650 to R46652, each
    ''' holding three keys.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46600() As String
        Get
            ' "R46550" precedes "R46600" because the fourth character decides, '5' before '6'.
            Return Resources.GetString("R46600", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46601() As String
        Get
            Return Resources.GetString("R46601", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46602() As String
        Get
            Return Resources.GetString("R46602", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46650 opens the 466 hundred's 50 run, and 46603 to 46649 have no properties here.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46650() As String
        Get
            Return Resources.GetString("R46650", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46651() As String
        Get
            Return Resources.GetString("R46651", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46652() As String
        Get
            Return Resources.GetString("R46652", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 467 hundred's 00 run has five keys, R46700 to R46704.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46700() As String
        Get
            Return Resources.GetString("R46700", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46701() As String
        Get
            Return Resources.GetString("R46701", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46702() As String
        Get
            Return Resources.GetString("R46702", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46703() As String
        Get
            Return Resources.GetString("R46703", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46704() As String
        Get
            Return Resources.GetString("R46704", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R46750 is the only key in the second half of the 467 hundred.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46750() As String
        Get
            Return Resources.GetString("R46750", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 468 hundred's 00 run has five keys, R46800 to R46804.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46800() As String
        Get
            Return Resources.GetString("R46800", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46801() As String
        Get
            Return Resources.GetString("R46801", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46802() As String
        Get
            Return Resources.GetString("R46802", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46803() As String
        Get
            Return Resources.GetString("R46803", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46804() As String
        Get
            Return Resources.GetString("R46804", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 468 hundred's 50 run has two keys, R46850 and R46851.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46850() As String
        Get
            Return Resources.GetString("R46850", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46851() As String
        Get
            Return Resources.GetString("R46851", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 469 hundred's first run has seven keys, R46900 to R46906.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46900() As String
        Get
            Return Resources.GetString("R46900", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46901() As String
        Get
            Return Resources.GetString("R46901", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46902() As String
        Get
            Return Resources.GetString("R46902", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46903() As String
        Get
            Return Resources.GetString("R46903", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46904() As String
        Get
            Return Resources.GetString("R46904", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46905() As String
        Get
            Return Resources.GetString("R46905", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46906() As String
        Get
            Return Resources.GetString("R46906", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 469 group's second run, R46950 to R46960, is longer than its first run, R46900 to
    ''' R46906.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46950() As String
        Get
            ' Eleven keys make up R46950 to R46960, against seven in the first run, making this
            ' the longest of the 50 runs here.
            Return Resources.GetString("R46950", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46951() As String
        Get
            Return Resources.GetString("R46951", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46952() As String
        Get
            Return Resources.GetString("R46952", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46953() As String
        Get
            Return Resources.GetString("R46953", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46954() As String
        Get
            Return Resources.GetString("R46954", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46955 is the middle of the second 469 run, with five keys on each side.
    ''' </summary>
    Friend Shared ReadOnly Property Resource46955() As String
        Get
            Return Resources.GetString("R46955", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46956() As String
        Get
            Return Resources.GetString("R46956", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46957() As String
        Get
            Return Resources.GetString("R46957", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46958() As String
        Get
            Return Resources.GetString("R46958", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource46959() As String
        Get
            Return Resources.GetString("R46959", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource46960 is the last key here that begins with "R46".
    ''' </summary>
    Friend Shared ReadOnly Property Resource46960() As String
        Get
            ' Against "R47", the third character decides, '6' before '7'.
            Return Resources.GetString("R46960", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R47 precedes R47000 by the same text ordering as R45 and R46.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47() As String
        Get
            ' Resource47 reads "R47", which is a separate key from every R47xxx key below it.
            Return Resources.GetString("R47", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 470 hundred's 00 run holds just R47000 and R47001.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47000() As String
        Get
            Return Resources.GetString("R47000", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47001() As String
        Get
            Return Resources.GetString("R47001", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 470 hundred has a 00 run, R47000 to R47001, and a 50 run, R47050 to R47052.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47050() As String
        Get
            Return Resources.GetString("R47050", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47051() As String
        Get
            Return Resources.GetString("R47051", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47052() As String
        Get
            Return Resources.GetString("R47052", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 471 hundred has one run of four keys, R47100 to R47103, and no 50 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47100() As String
        Get
            ' "R47052" precedes "R47100" because the fourth character decides, '0' before '1'.
            Return Resources.GetString("R47100", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47101() As String
        Get
            Return Resources.GetString("R47101", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47102() As String
        Get
            Return Resources.GetString("R47102", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47103() As String
        Get
            Return Resources.GetString("R47103", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 472 hundred has one run of five keys, R47200 to R47204, and no 50 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47200() As String
        Get
            Return Resources.GetString("R47200", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47201() As String
        Get
            Return Resources.GetString("R47201", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47202() As String
        Get
            Return Resources.GetString("R47202", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47203() As String
        Get
            Return Resources.GetString("R47203", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47204() As String
        Get
            Return Resources.GetString("R47204", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 473 and 474 hundreds each hold only two entries in their 00 run. Their 50 runs follow
    ''' directly after.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47300() As String
        Get
            Return Resources.GetString("R47300", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47301() As String
        Get
            Return Resources.GetString("R47301", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R47350 and R47351 make up the 473 hundred's 50 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47350() As String
        Get
            Return Resources.GetString("R47350", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47351() As String
        Get
            Return Resources.GetString("R47351", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47400() As String
        Get
            Return Resources.GetString("R47400", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47401() As String
        Get
            Return Resources.GetString("R47401", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R47450 to R47456 is the 50 run of the 474 hundred.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47450() As String
        Get
            Return Resources.GetString("R47450", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47451() As String
        Get
            Return Resources.GetString("R47451", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47452() As String
        Get
            Return Resources.GetString("R47452", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47453() As String
        Get
            Return Resources.GetString("R47453", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47454() As String
        Get
            Return Resources.GetString("R47454", _resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Resource47455() As String
        Get
            Return Resources.GetString("R47455", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' Resource47456 ends the 474 hundred's seven-key 50 run. Each 50 run here, from R46350 to
    ''' R47450, begins exactly at its 50 key.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47456() As String
        Get
            Return Resources.GetString("R47456", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' The 475 hundred holds only R47500 and R47501, both in its 00 run.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47500() As String
        Get
            ' "R47456" precedes "R47500" at the fourth character, '4' before '5'.
            Return Resources.GetString("R47500", _resourceCulture)
        End Get
    End Property

    ''' <summary>
    ''' R47501 is the last key in text order. A property whose key sorts after it belongs below this
    ''' one.
    ''' </summary>
    Friend Shared ReadOnly Property Resource47501() As String
        Get
            Return Resources.GetString("R47501", _resourceCulture)
        End Get
    End Property

End Class
