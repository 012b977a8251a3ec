''' <summary>
''' Keeps shared layout state as module-level fields and has no methods. Private fields hold mouse,
''' breadcrumb, service-panel and menu-width values. Public fields hold a main panel, OK and Cancel
''' buttons, and left, right and current items typed as Object. Because the module is Friend, these
''' public fields are reachable anywhere in the assembly. Each reference field is Nothing until some
''' caller assigns it.
''' </summary>
Friend Module FormLayout
    Dim mouse_x1 As Integer
    Dim mouse_y1 As Integer
    '
    Dim mouse_position As Point
    '
    Dim PocetnaLokacijaMisa As Point
    Dim Breadcrumb_BackColor As Color
    Dim Breadcrumb_Font As Font
    '
    Dim ServisniPanel_gore As Integer
    Dim ServisniPanel_dole As Integer
    Dim ServisniPanel_lokacija As Point
    '
    Public MainPanel As System.Windows.Forms.Panel
    Public LeftItem As Object
    Public RightItem As Object
    Public CurrentItem As Object
    '
    Dim aa_X1Lok_Menija As Point
    Dim aa_PocetnaSirinaMenijaSub As Point
    Dim aa_PocetnaSirinaMenijaSub2 As Point
    Dim cc_Pozadina As Point
    Dim cc_Pozadina2 As Point
    '
    Public OkButton As System.Windows.Forms.Button
    Public CancelButton As System.Windows.Forms.Button
    '
    Dim cc_PocetnaSirinaMenijaSub As Integer
    Dim cc_PocetnaSirinaMenijaSub2 As Integer

End Module
