Friend Class OptionsNames
    'When path commands are given, the / exists in fly [Begins with the /]
    Public SaveDirectory As New OptionTypes With {.CommandID = "/s", .Enabled = False, .Value = ""}
End Class
