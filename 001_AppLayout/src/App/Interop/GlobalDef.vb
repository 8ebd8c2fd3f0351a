' Bit-flag enums for text features, line styles and layout options, plus an anchor size enum. Flag
' members can be combined with Or and tested with And.
Imports App.Layout
Namespace Global.App.Interop
<Flags()> _
Public Enum FeatureFlags
None = &H0
Bold = &H1
Italic = &H2
Underline = &H4
Strikethrough = &H10
Highlight = &H20
Shadow = &H40
Outline = &H1000
Glow = &H2000
Border = &H4000
End Enum
<Flags()> _
Public Enum StyleFlags
None = 0
Solid = 1
Dashed = 2
Dotted = 4
Thick = 8
End Enum
<Flags()> _
Public Enum LayoutFlags
None = &H0
Stretch = &H8000
Fill = &H10000
Center = &H2
Padded = &H20
End Enum
Public Enum AnchorMode
i小さなアイコン = 0
小 = 1
i大きなアイコン = 2
i超大きなアイコン = 4
End Enum
End Namespace
