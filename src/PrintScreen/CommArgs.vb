Module CommArgs

    Public CommandLineArgs As New List(Of String)


    ''' <summary>
    ''' Appends without clearing, so calling this twice leaves every argument in the list twice.
    ''' </summary>
    Public Sub SetArgumentLine(ByVal Arguments As System.Collections.ObjectModel.ReadOnlyCollection(Of String))
        Dim ArgCounter As Integer = 0

        'extract arguments into opts 
        If Arguments.Count > 0 Then
            For ArgCounter = 0 To Math.Max(0, Arguments.Count - 1)
                CommandLineArgs.Add(Arguments(ArgCounter))
            Next
        End If

    End Sub

    Public Sub ScanOption(ByRef OptionName As OptionTypes)
        Dim ArgCounter As Integer = 0

        If CommandLineArgs.Count > 0 Then
            For ArgCounter = 0 To Math.Max(0, CommandLineArgs.Count - 1)
                ' The match ignores case. The switch text is trimmed but the argument is not. If
                ' the switch repeats, a later value overwrites an earlier one.
                If CommandLineArgs(ArgCounter).ToLower = OptionName.CommandID.Trim.ToLower Then
                    OptionName.Enabled = True ' option exists on the command line.
                    ' If there is an argument following the command...
                    If ArgCounter + 1 < CommandLineArgs.Count Then
                        ' and it starts with a '/' then it is not a value.
                        ' if it doesn't start with a '/' then is is a value.
                        If Not CommandLineArgs(ArgCounter + 1).Chars(0) = "/" Then
                            OptionName.Value = CommandLineArgs(ArgCounter + 1)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the option only if no named switch has already set it. Position is zero-based.
    ''' </summary>
    Public Sub ScanOptionPos(ByRef Position As Integer, ByRef OptionName As OptionTypes)
        'Scan by position
        If Not (OptionName.Enabled = True) Then
            ' define typical options on input
            If CommandLineArgs.Count > Position Then
                OptionName.Enabled = True ' if parameter exists, it is true.
                OptionName.Value = CommandLineArgs(Position)
            End If
        End If


    End Sub

End Module
