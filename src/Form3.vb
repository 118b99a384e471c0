' Other settings, opened from Form1's Device functions menu. Form1's Update_labels writes
' reading 7 into TextBox2 on every decoded "Readings" block.
Public Class Form3

End Class
