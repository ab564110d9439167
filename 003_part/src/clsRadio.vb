''' <summary>
''' The radio dot inside WrappingRadioButton. The control uses only what RadioButton already has
''' (Checked, Height, Location, Focus, Click, KeyPress and KeyDown).
''' </summary>
Friend Class clsRadio
    Inherits System.Windows.Forms.RadioButton

End Class
