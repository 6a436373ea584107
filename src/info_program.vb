' Fills a two-column name/value grid with statistics read from a Clignes object. The object comes
' through the constructor and is read only when the form loads, which passes it to loadGrid;
' loadGrid can also be called later to refill the grid.
Option Strict Off
Public Class info_program


    Friend SourceLignes As Clignes
    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub

    ''' <summary>
    ''' ls is converted to Clignes on assignment under Option Strict Off, so an object of another
    ''' type throws InvalidCastException here; the parameterless constructor leaves SourceLignes as
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal ls As Object)
        ' Cet appel est requis par le concepteur.
        SourceLignes = ls
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Private Sub info_program_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        loadGrid(SourceLignes)
    End Sub


    Public Sub loadGrid(ByVal lignes As Clignes)
        ' Each failing statement is skipped rather than aborting the method: with lignes Nothing
        ' every Add fails and the grid stays empty after the Clear, and a single failing statistic
        ' drops only its own row.
        On Error Resume Next

        InformationsGrid.Rows.Clear()
        '  ajoute un element au tableau de données

        If LangageApplication = "fr-FR" Then
            InformationsGrid.Rows.Add("Type CN", lignes.TrouveType)
            InformationsGrid.Rows.Add("Langage CN", lignes.TrouveLang)
            InformationsGrid.Rows.Add("Taille fichier", lignes.tailleFile)
            InformationsGrid.Rows.Add("Nb lignes", lignes.numberOfLigne)
            InformationsGrid.Rows.Add("Longueur G0", CStr(lignes.longueurG(0)))
            InformationsGrid.Rows.Add("Longueur G1", CStr(lignes.longueurG(1)))
            InformationsGrid.Rows.Add("Longueur PERCAGE", CStr(lignes.longueurPercage))
            InformationsGrid.Rows.Add("Nb Chg Outil", CStr(lignes.nbChgTool))
        Else
            InformationsGrid.Rows.Add("Type CNC", lignes.TrouveType)
            InformationsGrid.Rows.Add("Langage CNC", lignes.TrouveLang)
            InformationsGrid.Rows.Add("File size", lignes.tailleFile)
            InformationsGrid.Rows.Add("Number of line", lignes.numberOfLigne)
            InformationsGrid.Rows.Add("Length G0", CStr(lignes.longueurG(0)))
            InformationsGrid.Rows.Add("Length G1", CStr(lignes.longueurG(1)))
            InformationsGrid.Rows.Add("Length DRILL", CStr(lignes.longueurPercage))
            InformationsGrid.Rows.Add("Nb Chg Tool", CStr(lignes.nbChgTool))
        End If


    End Sub
    Private Sub info_program_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        InformationsGrid.Left = 0
        InformationsGrid.Top = 0
        InformationsGrid.Width = Me.Width
        InformationsGrid.Height = Me.Height
    End Sub

    Private Sub InformationsGrid_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles InformationsGrid.SortCompare

        ' Only column index 1 is handled: when the first cell value cannot be converted to
        ' Boolean, SortResult is set to 1.
        Select Case e.Column.Index

            Case 1

                Try

                    Dim CellToDate As Object
                    Dim CellValueToDate As Object
                    CellToDate = CBool(e.CellValue1)
                    CellValueToDate = CBool(e.CellValue1)

                Catch ex As Exception

                    e.SortResult = 1 'Les dates n'ont pas été triées, on déplace la cellule sur la ligne du bas

                End Try
        End Select



    End Sub
End Class
