' Writes fixed blocks of text, line by line, to the file opened under number 1, so that a caller
' can build one output file in pieces. Each routine only appends lines and never opens, seeks or
' closes the file. The caller must therefore open file 1 for output before the first call, call
' the routines in the order the pieces should appear, and close the file afterwards. Apart from
' the blank lines written with String.Empty, each line's text is whatever c.ar returns for a fixed
' integer argument, so the content depends on those arguments and not on any data passed in.
Partial Module Module1

    ''' <summary>
    ''' Writes the blank line between the answer list and the questions of a web test, to file
    ''' number 1 like writeWebTestBottom.
    ''' </summary>
    Public Sub writeWebTestMiddle()
        PrintLine(1, String.Empty)
    End Sub

    ''' <summary>
    ''' Appends eight lines to file 1, each taken from c.ar with a fixed argument. It takes no
    ''' input, so every call writes identical text.
    ''' </summary>
    Public Sub writeWebTestBottom()
        PrintLine(1, c.ar(-1384792623))
        PrintLine(1, c.ar(-1384793405))
        ' The same argument is passed twice in a row, so the same text fills two consecutive
        ' lines. Dropping either call changes the line count of the output.
        PrintLine(1, c.ar(-1384793391))
        PrintLine(1, c.ar(-1384793391))

        ' PrintLine adds a line terminator after each value, so each call here produces exactly
        ' one line in the file.
        PrintLine(1, c.ar(-1384793382))

        PrintLine(1, c.ar(-1384793206))
        PrintLine(1, c.ar(-1384793193))

        PrintLine(1, c.ar(-1384793326))
    End Sub

    ''' <summary>
    ''' Appends a long fixed block to file 1. It takes no parameters, so its output depends only on
    ''' the argument list below. Adding, removing or reordering a call shifts every later line of
    ''' the file.
    ''' </summary>
    Public Sub webWordSearchTopHTML()
        PrintLine(1, c.ar(-1384882551))

        PrintLine(1, c.ar(-1384882444))

        PrintLine(1, c.ar(-1384882675))

        PrintLine(1, c.ar(-1384882664))

        PrintLine(1, c.ar(-1384793303))

        PrintLine(1, c.ar(-1384882293))

        PrintLine(1, c.ar(-1384793263))

        PrintLine(1, c.ar(-1384793251))

        PrintLine(1, c.ar(-1384793234))

        PrintLine(1, c.ar(-1384793976))
        PrintLine(1, c.ar(-1384793946))
        PrintLine(1, c.ar(-1384793920))
        ' This argument recurs many times through the routine, so the same line of text repeats
        ' throughout the block. Whatever c.ar returns for it shows up at every one of those
        ' places.
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384793881))
        PrintLine(1, c.ar(-1384793863))
        PrintLine(1, c.ar(-1384794099))
        PrintLine(1, c.ar(-1384794076))
        PrintLine(1, c.ar(-1384794046))
        PrintLine(1, c.ar(-1384794016))
        PrintLine(1, c.ar(-1384793987))
        ' String.Empty makes PrintLine write only a line terminator, which gives a blank line
        ' rather than text from c.ar.
        PrintLine(1, String.Empty)
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384793692))
        PrintLine(1, c.ar(-1384793682))
        PrintLine(1, c.ar(-1384793650))
        PrintLine(1, c.ar(-1384793623))
        PrintLine(1, c.ar(-1384793602))
        PrintLine(1, c.ar(-1384793837))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384793802))
        PrintLine(1, c.ar(-1384793782))
        PrintLine(1, c.ar(-1384793759))
        PrintLine(1, c.ar(-1384793739))

        PrintLine(1, c.ar(-1384798579))
        PrintLine(1, c.ar(-1384798549))
        PrintLine(1, c.ar(-1384798524))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384798475))

        PrintLine(1, c.ar(-1384798715))
        PrintLine(1, c.ar(-1384798694))
        PrintLine(1, c.ar(-1384798665))
        PrintLine(1, c.ar(-1384798648))
        PrintLine(1, c.ar(-1384798628))
        ' This argument was already written earlier in the routine, so the same text appears again
        ' here.
        PrintLine(1, c.ar(-1384793234))
        PrintLine(1, c.ar(-1384798608))

        PrintLine(1, c.ar(-1384798326))
        PrintLine(1, c.ar(-1384880989))

        PrintLine(1, c.ar(-1384798308))
        PrintLine(1, c.ar(-1384798286))
        PrintLine(1, c.ar(-1384798262))
        PrintLine(1, c.ar(-1384880989))

        PrintLine(1, c.ar(-1384798213))

        PrintLine(1, c.ar(-1384798286))
        PrintLine(1, c.ar(-1384798262))
        PrintLine(1, c.ar(-1384880989))

        PrintLine(1, c.ar(-1384798447))
        PrintLine(1, c.ar(-1384798715))
        PrintLine(1, c.ar(-1384798431))
        PrintLine(1, c.ar(-1384798665))
        PrintLine(1, c.ar(-1384798648))
        PrintLine(1, c.ar(-1384798628))
        PrintLine(1, c.ar(-1384793234))

        PrintLine(1, c.ar(-1384798403))
        PrintLine(1, c.ar(-1384798386))
        PrintLine(1, c.ar(-1384798326))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384798359))
        PrintLine(1, c.ar(-1384798608))
        PrintLine(1, c.ar(-1384799062))
        PrintLine(1, c.ar(-1384799044))
        PrintLine(1, c.ar(-1384799004))
        PrintLine(1, c.ar(-1384799230))
        PrintLine(1, c.ar(-1384799209))
        PrintLine(1, c.ar(-1384799179))
        PrintLine(1, c.ar(-1384799136))
        PrintLine(1, c.ar(-1384798829))
        PrintLine(1, c.ar(-1384798767))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384798724))
        PrintLine(1, c.ar(-1384798958))
        PrintLine(1, c.ar(-1384798925))
        PrintLine(1, c.ar(-1384798879))
        PrintLine(1, c.ar(-1384799597))
        PrintLine(1, c.ar(-1384799536))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384799490))
        PrintLine(1, c.ar(-1384799724))
        PrintLine(1, c.ar(-1384799692))
        PrintLine(1, c.ar(-1384799643))
        PrintLine(1, c.ar(-1384799338))
        PrintLine(1, c.ar(-1384799274))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384799481))
        PrintLine(1, c.ar(-1384799461))
        PrintLine(1, c.ar(-1384799432))
        PrintLine(1, c.ar(-1384799386))

        PrintLine(1, c.ar(-1384800104))
        PrintLine(1, c.ar(-1384800039))
        PrintLine(1, c.ar(-1384880989))
        ' Two blank lines in a row, each written as a bare line terminator.
        PrintLine(1, String.Empty)
        PrintLine(1, String.Empty)
        PrintLine(1, c.ar(-1384800249))
        PrintLine(1, c.ar(-1384800225))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384800207))
        PrintLine(1, c.ar(-1384800196))
        PrintLine(1, c.ar(-1384800175))
        PrintLine(1, c.ar(-1384793782))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384800155))
        PrintLine(1, c.ar(-1384800141))
        PrintLine(1, c.ar(-1384799865))
        PrintLine(1, c.ar(-1384793782))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384799845))
        PrintLine(1, c.ar(-1384799835))
        PrintLine(1, c.ar(-1384799811))
        PrintLine(1, c.ar(-1384799777))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, c.ar(-1384799756))
        PrintLine(1, c.ar(-1384799746))
        PrintLine(1, c.ar(-1384880989))
        PrintLine(1, String.Empty)
        PrintLine(1, String.Empty)
        ' These two lines end the block. Anything that follows in file 1 comes from whatever the
        ' caller writes next.
        PrintLine(1, c.ar(-1384883019))
        PrintLine(1, c.ar(-1384883006))
    End Sub

    Public Sub webWordSearchMiddleHTML()
    End Sub

End Module
