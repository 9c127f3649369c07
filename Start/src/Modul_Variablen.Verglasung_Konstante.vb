Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Profile
Imports DLL_Structure.Class_Zwischenablage
Imports DLL_Structure.Class_Zargen
Imports DLL_Structure.Class_Beschlaege
Partial Public Module Modul_Variablen
    '------------Bauelemente------------------

    ''' <summary>
    ''' Fills VB_Konstante.Verglasung with 26 glazing entries at indices 0 to 25. Each entry gets
    ''' UWert, GWert, Teta_e, Teta_D65, Sonnenschutzverglasung, Glastyp and one GWert_tot per
    ''' shading index. Every call rebuilds the whole table from the literals below. Anything held in
    ''' it before is lost, including changes to the two user entries at 24 and 25. Before the call,
    ''' VB_Anzahl_Verglasung must be at least 25 and VB_Anzahl_Verschattung at least 17. Otherwise
    ''' an assignment below runs past its array bound and throws.
    ''' </summary>
    Sub Verglasung_Konstante_Laden()
        'Alle Verglasungen werden eingeladen und in einer Structur zu einander abgelegt
        '======================================
        Dim i As Single

        With VB_Konstante
            ' ReDim without Preserve throws away every existing entry and creates fresh ones with
            ' all fields at their defaults. The members below are then written without New. That
            ' relies on the element type being a structure: with a class, each .Verglasung(i)
            ' would still be Nothing here and the first assignment would throw.
            ReDim .Verglasung(VB_Anzahl_Verglasung)
            ' The loop runs to the same bound as the ReDim above. So every slot gets a GWert_tot
            ' array, including any above index 25 that this sub otherwise leaves empty. i takes
            ' only whole values here, so using it as an index addresses each slot exactly once.
            For i = 0 To VB_Anzahl_Verglasung
                ' Each entry needs its own GWert_tot before the assignments below. A freshly
                ' created entry has no array yet, and indexing it would fail. Index 0 is never
                ' written in this sub, so it keeps the element default. The shading numbers used
                ' here start at 1.
                ReDim .Verglasung(i).GWert_tot(VB_Anzahl_Verschattung)
            Next

            '1
            .Verglasung(0).Name = "Einfachglas"
            ' The '1 to '26 markers count from 1, so marker n fills index n - 1; '1 fills index 0.
            ' Across the whole table, Teta_e is below GWert and every GWert_tot is below GWert.
            ' Here, for example, Teta_e is 0.85 and the largest GWert_tot is 0.57, both against a
            ' GWert of 0.87.
            .Verglasung(0).UWert = 5.8
            .Verglasung(0).GWert = 0.87
            .Verglasung(0).Teta_e = 0.85
            .Verglasung(0).Teta_D65 = 0.9
            ' GWert_tot is indexed by shading number, and the trailing comment names that shading.
            ' Line order does not matter, but the index does. In every row, 14 to 17 are written
            ' before 7 to 13. The indices whose comments say innen are 1 to 6 and 14 to 17, and 7
            ' to 13 cover the rest. Renumbering the indices in one row alone would pair its values
            ' with the wrong shadings.
            .Verglasung(0).GWert_tot(1) = 0.09 'Rollo innen weiss
            .Verglasung(0).GWert_tot(2) = 0.15 'Rollo innen hell
            .Verglasung(0).GWert_tot(3) = 0.21 'Rollo innen dunkel
            .Verglasung(0).GWert_tot(4) = 0.21 'Rollo innen silber
            .Verglasung(0).GWert_tot(5) = 0.19 'Jalousie innen hell
            .Verglasung(0).GWert_tot(6) = 0.24 'Jalousie innen dunkel
            .Verglasung(0).GWert_tot(14) = 0.1 'Plissee innen hell
            .Verglasung(0).GWert_tot(15) = 0.17 'Plissee innen dunkel
            .Verglasung(0).GWert_tot(16) = 0.18 'Klemmrollo innen hell
            .Verglasung(0).GWert_tot(17) = 0.24 'Klemmrollo innen dunkel
            .Verglasung(0).GWert_tot(7) = 0.31 'Markise
            .Verglasung(0).GWert_tot(8) = 0.51 'Senkrechtmarkise
            .Verglasung(0).GWert_tot(9) = 0.42 'Rollladen
            .Verglasung(0).GWert_tot(10) = 0.57 'Senkrechtrollladen
            .Verglasung(0).GWert_tot(11) = 0.3 'Lamellenstore hell
            .Verglasung(0).GWert_tot(12) = 0.32 'Vertikalstore hell
            .Verglasung(0).GWert_tot(13) = 0.38 'Rollo aussen dunkel
            ' Sonnenschutzverglasung is True only for indices 9 to 16, exactly the entries whose
            ' Name starts with Sonnenschutzglas. Every other row, including the schaltbar ones,
            ' sets it to False.
            .Verglasung(0).Sonnenschutzverglasung = False
            ' In this table Glastyp follows the pane count given in the Name: 0 for single glass,
            ' 1 for double, 2 for triple. Index 0 and the Kastenfenster at 21 are 0, and indices
            ' 2, 7, 8 and 14 to 16 are 2. The Kastenfenster rows take the count of their inner
            ' glazing: index 22 is 1 and index 23 is 2.
            .Verglasung(0).Glastyp = 0
            '2
            .Verglasung(1).Name = "Zweifachglas mit Lüftfüllung, ohne Beschichtung"
            .Verglasung(1).UWert = 2.9
            .Verglasung(1).GWert = 0.78
            .Verglasung(1).Teta_e = 0.73
            .Verglasung(1).Teta_D65 = 0.82
            .Verglasung(1).GWert_tot(1) = 0.08 'Rollo innen weiss
            .Verglasung(1).GWert_tot(2) = 0.11 'Rollo innen hell
            .Verglasung(1).GWert_tot(3) = 0.18 'Rollo innen dunkel
            .Verglasung(1).GWert_tot(4) = 0.17 'Rollo innen silber
            .Verglasung(1).GWert_tot(5) = 0.17 'Jalousie innen hell
            .Verglasung(1).GWert_tot(6) = 0.2 'Jalousie innen dunkel
            .Verglasung(1).GWert_tot(14) = 0.08 'Plissee innen hell
            .Verglasung(1).GWert_tot(15) = 0.13 'Plissee innen dunkel
            .Verglasung(1).GWert_tot(16) = 0.16 'Klemmrollo innen hell
            .Verglasung(1).GWert_tot(17) = 0.2 'Klemmrollo innen dunkel
            .Verglasung(1).GWert_tot(7) = 0.34 'Markise
            .Verglasung(1).GWert_tot(8) = 0.52 'Senkrechtmarkise
            .Verglasung(1).GWert_tot(9) = 0.43 'Rollladen
            .Verglasung(1).GWert_tot(10) = 0.57 'Senkrechtrollladen
            .Verglasung(1).GWert_tot(11) = 0.33 'Lamellenstore hell
            .Verglasung(1).GWert_tot(12) = 0.35 'Vertikalstore hell
            .Verglasung(1).GWert_tot(13) = 0.4 'Rollo aussen dunkel
            .Verglasung(1).Sonnenschutzverglasung = False
            .Verglasung(1).Glastyp = 1
            '3
            .Verglasung(2).Name = "Dreifachglas mit Lüftfüllung, ohne Beschichtung"
            .Verglasung(2).UWert = 2.0
            .Verglasung(2).GWert = 0.7
            .Verglasung(2).Teta_e = 0.63
            .Verglasung(2).Teta_D65 = 0.75
            .Verglasung(2).GWert_tot(1) = 0.06 'Rollo innen weiss
            .Verglasung(2).GWert_tot(2) = 0.09 'Rollo innen hell
            .Verglasung(2).GWert_tot(3) = 0.16 'Rollo innen dunkel
            .Verglasung(2).GWert_tot(4) = 0.14 'Rollo innen silber
            .Verglasung(2).GWert_tot(5) = 0.15 'Jalousie innen hell
            .Verglasung(2).GWert_tot(6) = 0.17 'Jalousie innen dunkel
            .Verglasung(2).GWert_tot(14) = 0.07 'Plissee innen hell
            .Verglasung(2).GWert_tot(15) = 0.11 'Plissee innen dunkel
            .Verglasung(2).GWert_tot(16) = 0.14 'Klemmrollo innen hell
            .Verglasung(2).GWert_tot(17) = 0.17 'Klemmrollo innen dunkel
            .Verglasung(2).GWert_tot(7) = 0.35 'Markise
            .Verglasung(2).GWert_tot(8) = 0.5 'Senkrechtmarkise
            .Verglasung(2).GWert_tot(9) = 0.42 'Rollladen
            .Verglasung(2).GWert_tot(10) = 0.54 'Senkrechtrollladen
            .Verglasung(2).GWert_tot(11) = 0.34 'Lamellenstore hell
            .Verglasung(2).GWert_tot(12) = 0.35 'Vertikalstore hell
            .Verglasung(2).GWert_tot(13) = 0.4 'Rollo aussen dunkel
            .Verglasung(2).Sonnenschutzverglasung = False
            .Verglasung(2).Glastyp = 2
            '4
            .Verglasung(3).Name = "Wärmedämmglas zweifach mit Edelgasfüllung, eine Beschichtung"
            ' Indices 3 to 6 share one Name and differ only in their values: UWert 1.7, 1.4, 1.1
            ' and 1.0. Indices 7 and 8, 9 to 13, and 14 to 16 also share names. A first-match
            ' search by Name would return index 3 for all four rows here, so an entry is
            ' identified by its index, not by its Name.
            .Verglasung(3).UWert = 1.7
            .Verglasung(3).GWert = 0.72
            .Verglasung(3).Teta_e = 0.6
            .Verglasung(3).Teta_D65 = 0.74
            .Verglasung(3).GWert_tot(1) = 0.06 'Rollo innen weiss
            .Verglasung(3).GWert_tot(2) = 0.09 'Rollo innen hell
            .Verglasung(3).GWert_tot(3) = 0.16 'Rollo innen dunkel
            .Verglasung(3).GWert_tot(4) = 0.14 'Rollo innen silber
            .Verglasung(3).GWert_tot(5) = 0.15 'Jalousie innen hell
            .Verglasung(3).GWert_tot(6) = 0.17 'Jalousie innen dunkel
            .Verglasung(3).GWert_tot(14) = 0.07 'Plissee innen hell
            .Verglasung(3).GWert_tot(15) = 0.1 'Plissee innen dunkel
            .Verglasung(3).GWert_tot(16) = 0.14 'Klemmrollo innen hell
            .Verglasung(3).GWert_tot(17) = 0.17 'Klemmrollo innen dunkel
            .Verglasung(3).GWert_tot(7) = 0.35 'Markise
            .Verglasung(3).GWert_tot(8) = 0.51 'Senkrechtmarkise
            .Verglasung(3).GWert_tot(9) = 0.43 'Rollladen
            .Verglasung(3).GWert_tot(10) = 0.55 'Senkrechtrollladen
            .Verglasung(3).GWert_tot(11) = 0.34 'Lamellenstore hell
            .Verglasung(3).GWert_tot(12) = 0.36 'Vertikalstore hell
            .Verglasung(3).GWert_tot(13) = 0.4 'Rollo aussen dunkel
            .Verglasung(3).Sonnenschutzverglasung = False
            .Verglasung(3).Glastyp = 1
            '5
            .Verglasung(4).Name = "Wärmedämmglas zweifach mit Edelgasfüllung, eine Beschichtung"
            ' Index 4 is the pattern the two user entries at 24 and 25 start from: they repeat
            ' every value set here. They hold their own literals, though, so changing this row
            ' leaves them unchanged. Keeping them in step means editing all three rows.
            .Verglasung(4).UWert = 1.4
            .Verglasung(4).GWert = 0.67
            .Verglasung(4).Teta_e = 0.58
            .Verglasung(4).Teta_D65 = 0.78
            .Verglasung(4).GWert_tot(1) = 0.06 'Rollo innen weiss
            .Verglasung(4).GWert_tot(2) = 0.08 'Rollo innen hell
            .Verglasung(4).GWert_tot(3) = 0.15 'Rollo innen dunkel
            .Verglasung(4).GWert_tot(4) = 0.12 'Rollo innen silber
            .Verglasung(4).GWert_tot(5) = 0.14 'Jalousie innen hell
            .Verglasung(4).GWert_tot(6) = 0.16 'Jalousie innen dunkel
            .Verglasung(4).GWert_tot(14) = 0.06 'Plissee innen hell
            .Verglasung(4).GWert_tot(15) = 0.09 'Plissee innen dunkel
            .Verglasung(4).GWert_tot(16) = 0.13 'Klemmrollo innen hell
            .Verglasung(4).GWert_tot(17) = 0.15 'Klemmrollo innen dunkel
            .Verglasung(4).GWert_tot(7) = 0.35 'Markise
            .Verglasung(4).GWert_tot(8) = 0.49 'Senkrechtmarkise
            .Verglasung(4).GWert_tot(9) = 0.42 'Rollladen
            .Verglasung(4).GWert_tot(10) = 0.53 'Senkrechtrollladen
            .Verglasung(4).GWert_tot(11) = 0.34 'Lamellenstore hell
            .Verglasung(4).GWert_tot(12) = 0.36 'Vertikalstore hell
            .Verglasung(4).GWert_tot(13) = 0.39 'Rollo aussen dunkel
            .Verglasung(4).Sonnenschutzverglasung = False
            .Verglasung(4).Glastyp = 1
            '6
            .Verglasung(5).Name = "Wärmedämmglas zweifach mit Edelgasfüllung, eine Beschichtung"
            .Verglasung(5).UWert = 1.1
            .Verglasung(5).GWert = 0.64
            .Verglasung(5).Teta_e = 0.58
            .Verglasung(5).Teta_D65 = 0.82
            .Verglasung(5).GWert_tot(1) = 0.05 'Rollo innen weiss
            .Verglasung(5).GWert_tot(2) = 0.07 'Rollo innen hell
            .Verglasung(5).GWert_tot(3) = 0.14 'Rollo innen dunkel
            .Verglasung(5).GWert_tot(4) = 0.11 'Rollo innen silber
            .Verglasung(5).GWert_tot(5) = 0.13 'Jalousie innen hell
            .Verglasung(5).GWert_tot(6) = 0.14 'Jalousie innen dunkel
            .Verglasung(5).GWert_tot(14) = 0.06 'Plissee innen hell
            .Verglasung(5).GWert_tot(15) = 0.08 'Plissee innen dunkel
            .Verglasung(5).GWert_tot(16) = 0.12 'Klemmrollo innen hell
            .Verglasung(5).GWert_tot(17) = 0.14 'Klemmrollo innen dunkel
            .Verglasung(5).GWert_tot(7) = 0.35 'Markise
            .Verglasung(5).GWert_tot(8) = 0.48 'Senkrechtmarkise
            .Verglasung(5).GWert_tot(9) = 0.41 'Rollladen
            .Verglasung(5).GWert_tot(10) = 0.51 'Senkrechtrollladen
            .Verglasung(5).GWert_tot(11) = 0.34 'Lamellenstore hell
            .Verglasung(5).GWert_tot(12) = 0.36 'Vertikalstore hell
            .Verglasung(5).GWert_tot(13) = 0.39 'Rollo aussen dunkel
            .Verglasung(5).Sonnenschutzverglasung = False
            .Verglasung(5).Glastyp = 1
            '7
            .Verglasung(6).Name = "Wärmedämmglas zweifach mit Edelgasfüllung, eine Beschichtung"
            .Verglasung(6).UWert = 1
            .Verglasung(6).GWert = 0.53
            .Verglasung(6).Teta_e = 0.45
            .Verglasung(6).Teta_D65 = 0.7
            .Verglasung(6).GWert_tot(1) = 0.04 'Rollo innen weiss
            .Verglasung(6).GWert_tot(2) = 0.06 'Rollo innen hell
            .Verglasung(6).GWert_tot(3) = 0.12 'Rollo innen dunkel
            .Verglasung(6).GWert_tot(4) = 0.1 'Rollo innen silber
            .Verglasung(6).GWert_tot(5) = 0.11 'Jalousie innen hell
            .Verglasung(6).GWert_tot(6) = 0.13 'Jalousie innen dunkel
            .Verglasung(6).GWert_tot(14) = 0.05 'Plissee innen hell
            .Verglasung(6).GWert_tot(15) = 0.07 'Plissee innen dunkel
            .Verglasung(6).GWert_tot(16) = 0.1 'Klemmrollo innen hell
            .Verglasung(6).GWert_tot(17) = 0.12 'Klemmrollo innen dunkel
            .Verglasung(6).GWert_tot(7) = 0.33 'Markise
            .Verglasung(6).GWert_tot(8) = 0.42 'Senkrechtmarkise
            .Verglasung(6).GWert_tot(9) = 0.37 'Rollladen
            .Verglasung(6).GWert_tot(10) = 0.44 'Senkrechtrollladen
            .Verglasung(6).GWert_tot(11) = 0.32 'Lamellenstore hell
            .Verglasung(6).GWert_tot(12) = 0.33 'Vertikalstore hell
            .Verglasung(6).GWert_tot(13) = 0.36 'Rollo aussen dunkel
            .Verglasung(6).Sonnenschutzverglasung = False
            .Verglasung(6).Glastyp = 1
            '8
            .Verglasung(7).Name = "Wärmedämmglas dreifach mit Edelgasfüllung, zwei Beschichtung"
            .Verglasung(7).UWert = 0.8
            .Verglasung(7).GWert = 0.6
            .Verglasung(7).Teta_e = 0.5
            .Verglasung(7).Teta_D65 = 0.72
            .Verglasung(7).GWert_tot(1) = 0.04 'Rollo innen weiss
            .Verglasung(7).GWert_tot(2) = 0.05 'Rollo innen hell
            .Verglasung(7).GWert_tot(3) = 0.12 'Rollo innen dunkel
            .Verglasung(7).GWert_tot(4) = 0.09 'Rollo innen silber
            .Verglasung(7).GWert_tot(5) = 0.11 'Jalousie innen hell
            .Verglasung(7).GWert_tot(6) = 0.13 'Jalousie innen dunkel
            .Verglasung(7).GWert_tot(14) = 0.05 'Plissee innen hell
            .Verglasung(7).GWert_tot(15) = 0.07 'Plissee innen dunkel
            .Verglasung(7).GWert_tot(16) = 0.11 'Klemmrollo innen hell
            .Verglasung(7).GWert_tot(17) = 0.12 'Klemmrollo innen dunkel
            .Verglasung(7).GWert_tot(7) = 0.35 'Markise
            .Verglasung(7).GWert_tot(8) = 0.46 'Senkrechtmarkise
            .Verglasung(7).GWert_tot(9) = 0.4 'Rollladen
            .Verglasung(7).GWert_tot(10) = 0.49 'Senkrechtrollladen
            .Verglasung(7).GWert_tot(11) = 0.34 'Lamellenstore hell
            .Verglasung(7).GWert_tot(12) = 0.35 'Vertikalstore hell
            .Verglasung(7).GWert_tot(13) = 0.38 'Rollo aussen dunkel
            .Verglasung(7).Sonnenschutzverglasung = False
            .Verglasung(7).Glastyp = 2
            '9
            .Verglasung(8).Name = "Wärmedämmglas dreifach mit Edelgasfüllung, zwei Beschichtung"
            .Verglasung(8).UWert = 0.7
            .Verglasung(8).GWert = 0.53
            .Verglasung(8).Teta_e = 0.46
            .Verglasung(8).Teta_D65 = 0.74
            .Verglasung(8).GWert_tot(1) = 0.04 'Rollo innen weiss
            .Verglasung(8).GWert_tot(2) = 0.05 'Rollo innen hell
            .Verglasung(8).GWert_tot(3) = 0.11 'Rollo innen dunkel
            .Verglasung(8).GWert_tot(4) = 0.08 'Rollo innen silber
            .Verglasung(8).GWert_tot(5) = 0.1 'Jalousie innen hell
            .Verglasung(8).GWert_tot(6) = 0.11 'Jalousie innen dunkel
            .Verglasung(8).GWert_tot(14) = 0.04 'Plissee innen hell
            .Verglasung(8).GWert_tot(15) = 0.06 'Plissee innen dunkel
            .Verglasung(8).GWert_tot(16) = 0.09 'Klemmrollo innen hell
            .Verglasung(8).GWert_tot(17) = 0.11 'Klemmrollo innen dunkel
            .Verglasung(8).GWert_tot(7) = 0.33 'Markise
            .Verglasung(8).GWert_tot(8) = 0.42 'Senkrechtmarkise
            .Verglasung(8).GWert_tot(9) = 0.37 'Rollladen
            .Verglasung(8).GWert_tot(10) = 0.45 'Senkrechtrollladen
            .Verglasung(8).GWert_tot(11) = 0.32 'Lamellenstore hell
            .Verglasung(8).GWert_tot(12) = 0.34 'Vertikalstore hell
            .Verglasung(8).GWert_tot(13) = 0.36 'Rollo aussen dunkel
            .Verglasung(8).Sonnenschutzverglasung = False
            .Verglasung(8).Glastyp = 2
            '10
            .Verglasung(9).Name = "Sonnenschutzglas zweifach mit Edelgasfüllung, eine Beschichtung"
            .Verglasung(9).UWert = 1.3
            .Verglasung(9).GWert = 0.48
            .Verglasung(9).Teta_e = 0.44
            .Verglasung(9).Teta_D65 = 0.59
            .Verglasung(9).GWert_tot(1) = 0.05 'Rollo innen weiss
            .Verglasung(9).GWert_tot(2) = 0.07 'Rollo innen hell
            .Verglasung(9).GWert_tot(3) = 0.12 'Rollo innen dunkel
            .Verglasung(9).GWert_tot(4) = 0.11 'Rollo innen silber
            .Verglasung(9).GWert_tot(5) = 0.11 'Jalousie innen hell
            .Verglasung(9).GWert_tot(6) = 0.13 'Jalousie innen dunkel
            .Verglasung(9).GWert_tot(14) = 0.05 'Plissee innen hell
            .Verglasung(9).GWert_tot(15) = 0.08 'Plissee innen dunkel
            .Verglasung(9).GWert_tot(16) = 0.1 'Klemmrollo innen hell
            .Verglasung(9).GWert_tot(17) = 0.12 'Klemmrollo innen dunkel
            .Verglasung(9).GWert_tot(7) = 0.32 'Markise
            .Verglasung(9).GWert_tot(8) = 0.38 'Senkrechtmarkise
            .Verglasung(9).GWert_tot(9) = 0.35 'Rollladen
            .Verglasung(9).GWert_tot(10) = 0.4 'Senkrechtrollladen
            .Verglasung(9).GWert_tot(11) = 0.31 'Lamellenstore hell
            .Verglasung(9).GWert_tot(12) = 0.32 'Vertikalstore hell
            .Verglasung(9).GWert_tot(13) = 0.34 'Rollo aussen dunkel
            .Verglasung(9).Sonnenschutzverglasung = True
            .Verglasung(9).Glastyp = 1
            '11
            .Verglasung(10).Name = "Sonnenschutzglas zweifach mit Edelgasfüllung, eine Beschichtung"
            .Verglasung(10).UWert = 1.2
            .Verglasung(10).GWert = 0.37
            .Verglasung(10).Teta_e = 0.34
            .Verglasung(10).Teta_D65 = 0.67
            .Verglasung(10).GWert_tot(1) = 0.04 'Rollo innen weiss
            .Verglasung(10).GWert_tot(2) = 0.06 'Rollo innen hell
            .Verglasung(10).GWert_tot(3) = 0.1 'Rollo innen dunkel
            .Verglasung(10).GWert_tot(4) = 0.1 'Rollo innen silber
            .Verglasung(10).GWert_tot(5) = 0.09 'Jalousie innen hell
            .Verglasung(10).GWert_tot(6) = 0.11 'Jalousie innen dunkel
            .Verglasung(10).GWert_tot(14) = 0.04 'Plissee innen hell
            .Verglasung(10).GWert_tot(15) = 0.07 'Plissee innen dunkel
            .Verglasung(10).GWert_tot(16) = 0.08 'Klemmrollo innen hell
            .Verglasung(10).GWert_tot(17) = 0.1 'Klemmrollo innen dunkel
            .Verglasung(10).GWert_tot(7) = 0.27 'Markise
            .Verglasung(10).GWert_tot(8) = 0.31 'Senkrechtmarkise
            .Verglasung(10).GWert_tot(9) = 0.29 'Rollladen
            .Verglasung(10).GWert_tot(10) = 0.32 'Senkrechtrollladen
            .Verglasung(10).GWert_tot(11) = 0.27 'Lamellenstore hell
            .Verglasung(10).GWert_tot(12) = 0.27 'Vertikalstore hell
            .Verglasung(10).GWert_tot(13) = 0.28 'Rollo aussen dunkel
            .Verglasung(10).Sonnenschutzverglasung = True
            .Verglasung(10).Glastyp = 1
            '12
            .Verglasung(11).Name = "Sonnenschutzglas zweifach mit Edelgasfüllung, eine Beschichtung"
            ' Rows are not sorted by any field. Within this group GWert runs 0.48, 0.37, 0.25,
            ' 0.36, 0.27, and UWert also steps back and forth over the table. Code reading it
            ' cannot assume ascending or descending order.
            .Verglasung(11).UWert = 1.2
            .Verglasung(11).GWert = 0.25
            .Verglasung(11).Teta_e = 0.21
            .Verglasung(11).Teta_D65 = 0.4
            .Verglasung(11).GWert_tot(1) = 0.04 'Rollo innen weiss
            .Verglasung(11).GWert_tot(2) = 0.06 'Rollo innen hell
            .Verglasung(11).GWert_tot(3) = 0.09 'Rollo innen dunkel
            .Verglasung(11).GWert_tot(4) = 0.09 'Rollo innen silber
            .Verglasung(11).GWert_tot(5) = 0.08 'Jalousie innen hell
            .Verglasung(11).GWert_tot(6) = 0.1 'Jalousie innen dunkel
            .Verglasung(11).GWert_tot(14) = 0.04 'Plissee innen hell
            .Verglasung(11).GWert_tot(15) = 0.06 'Plissee innen dunkel
            .Verglasung(11).GWert_tot(16) = 0.06 'Klemmrollo innen hell
            .Verglasung(11).GWert_tot(17) = 0.08 'Klemmrollo innen dunkel
            .Verglasung(11).GWert_tot(7) = 0.2 'Markise
            .Verglasung(11).GWert_tot(8) = 0.22 'Senkrechtmarkise
            .Verglasung(11).GWert_tot(9) = 0.21 'Rollladen
            .Verglasung(11).GWert_tot(10) = 0.23 'Senkrechtrollladen
            .Verglasung(11).GWert_tot(11) = 0.2 'Lamellenstore hell
            .Verglasung(11).GWert_tot(12) = 0.2 'Vertikalstore hell
            .Verglasung(11).GWert_tot(13) = 0.21 'Rollo aussen dunkel
            .Verglasung(11).Sonnenschutzverglasung = True
            .Verglasung(11).Glastyp = 1
            '13
            .Verglasung(12).Name = "Sonnenschutzglas zweifach mit Edelgasfüllung, eine Beschichtung"
            .Verglasung(12).UWert = 1.1
            .Verglasung(12).GWert = 0.36
            .Verglasung(12).Teta_e = 0.33
            .Verglasung(12).Teta_D65 = 0.66
            .Verglasung(12).GWert_tot(1) = 0.04 'Rollo innen weiss
            .Verglasung(12).GWert_tot(2) = 0.06 'Rollo innen hell
            .Verglasung(12).GWert_tot(3) = 0.1 'Rollo innen dunkel
            .Verglasung(12).GWert_tot(4) = 0.09 'Rollo innen silber
            .Verglasung(12).GWert_tot(5) = 0.09 'Jalousie innen hell
            .Verglasung(12).GWert_tot(6) = 0.11 'Jalousie innen dunkel
            .Verglasung(12).GWert_tot(14) = 0.04 'Plissee innen hell
            .Verglasung(12).GWert_tot(15) = 0.07 'Plissee innen dunkel
            .Verglasung(12).GWert_tot(16) = 0.08 'Klemmrollo innen hell
            .Verglasung(12).GWert_tot(17) = 0.1 'Klemmrollo innen dunkel
            .Verglasung(12).GWert_tot(7) = 0.27 'Markise
            .Verglasung(12).GWert_tot(8) = 0.31 'Senkrechtmarkise
            .Verglasung(12).GWert_tot(9) = 0.29 'Rollladen
            .Verglasung(12).GWert_tot(10) = 0.32 'Senkrechtrollladen
            .Verglasung(12).GWert_tot(11) = 0.26 'Lamellenstore hell
            .Verglasung(12).GWert_tot(12) = 0.27 'Vertikalstore hell
            .Verglasung(12).GWert_tot(13) = 0.28 'Rollo aussen dunkel
            .Verglasung(12).Sonnenschutzverglasung = True
            .Verglasung(12).Glastyp = 1
            '14
            .Verglasung(13).Name = "Sonnenschutzglas zweifach mit Edelgasfüllung, eine Beschichtung"
            .Verglasung(13).UWert = 1.1
            .Verglasung(13).GWert = 0.27
            .Verglasung(13).Teta_e = 0.24
            .Verglasung(13).Teta_D65 = 0.5
            .Verglasung(13).GWert_tot(1) = 0.04 'Rollo innen weiss
            .Verglasung(13).GWert_tot(2) = 0.06 'Rollo innen hell
            .Verglasung(13).GWert_tot(3) = 0.09 'Rollo innen dunkel
            .Verglasung(13).GWert_tot(4) = 0.09 'Rollo innen silber
            .Verglasung(13).GWert_tot(5) = 0.08 'Jalousie innen hell
            .Verglasung(13).GWert_tot(6) = 0.1 'Jalousie innen dunkel
            .Verglasung(13).GWert_tot(14) = 0.04 'Plissee innen hell
            .Verglasung(13).GWert_tot(15) = 0.06 'Plissee innen dunkel
            .Verglasung(13).GWert_tot(16) = 0.06 'Klemmrollo innen hell
            .Verglasung(13).GWert_tot(17) = 0.08 'Klemmrollo innen dunkel
            .Verglasung(13).GWert_tot(7) = 0.22 'Markise
            .Verglasung(13).GWert_tot(8) = 0.24 'Senkrechtmarkise
            .Verglasung(13).GWert_tot(9) = 0.23 'Rollladen
            .Verglasung(13).GWert_tot(10) = 0.24 'Senkrechtrollladen
            .Verglasung(13).GWert_tot(11) = 0.22 'Lamellenstore hell
            .Verglasung(13).GWert_tot(12) = 0.22 'Vertikalstore hell
            .Verglasung(13).GWert_tot(13) = 0.22 'Rollo aussen dunkel
            .Verglasung(13).Sonnenschutzverglasung = True
            .Verglasung(13).Glastyp = 1
            '15
            .Verglasung(14).Name = "Sonnenschutzglas dreifach mit Edelgasfüllung, zwei Beschichtung"
            .Verglasung(14).UWert = 0.7
            .Verglasung(14).GWert = 0.34
            .Verglasung(14).Teta_e = 0.29
            .Verglasung(14).Teta_D65 = 0.63
            .Verglasung(14).GWert_tot(1) = 0.03 'Rollo innen weiss
            .Verglasung(14).GWert_tot(2) = 0.04 'Rollo innen hell
            .Verglasung(14).GWert_tot(3) = 0.08 'Rollo innen dunkel
            .Verglasung(14).GWert_tot(4) = 0.07 'Rollo innen silber
            .Verglasung(14).GWert_tot(5) = 0.08 'Jalousie innen hell
            .Verglasung(14).GWert_tot(6) = 0.09 'Jalousie innen dunkel
            .Verglasung(14).GWert_tot(14) = 0.03 'Plissee innen hell
            .Verglasung(14).GWert_tot(15) = 0.05 'Plissee innen dunkel
            .Verglasung(14).GWert_tot(16) = 0.07 'Klemmrollo innen hell
            .Verglasung(14).GWert_tot(17) = 0.08 'Klemmrollo innen dunkel
            .Verglasung(14).GWert_tot(7) = 0.26 'Markise
            .Verglasung(14).GWert_tot(8) = 0.29 'Senkrechtmarkise
            .Verglasung(14).GWert_tot(9) = 0.28 'Rollladen
            .Verglasung(14).GWert_tot(10) = 0.3 'Senkrechtrollladen
            .Verglasung(14).GWert_tot(11) = 0.25 'Lamellenstore hell
            .Verglasung(14).GWert_tot(12) = 0.26 'Vertikalstore hell
            .Verglasung(14).GWert_tot(13) = 0.27 'Rollo aussen dunkel
            .Verglasung(14).Sonnenschutzverglasung = True
            .Verglasung(14).Glastyp = 2
            '16
            .Verglasung(15).Name = "Sonnenschutzglas dreifach mit Edelgasfüllung, zwei Beschichtung"
            .Verglasung(15).UWert = 0.7
            .Verglasung(15).GWert = 0.24
            .Verglasung(15).Teta_e = 0.21
            .Verglasung(15).Teta_D65 = 0.45
            .Verglasung(15).GWert_tot(1) = 0.03 'Rollo innen weiss
            .Verglasung(15).GWert_tot(2) = 0.04 'Rollo innen hell
            .Verglasung(15).GWert_tot(3) = 0.07 'Rollo innen dunkel
            .Verglasung(15).GWert_tot(4) = 0.06 'Rollo innen silber
            .Verglasung(15).GWert_tot(5) = 0.06 'Jalousie innen hell
            .Verglasung(15).GWert_tot(6) = 0.08 'Jalousie innen dunkel
            .Verglasung(15).GWert_tot(14) = 0.03 'Plissee innen hell
            .Verglasung(15).GWert_tot(15) = 0.05 'Plissee innen dunkel
            .Verglasung(15).GWert_tot(16) = 0.05 'Klemmrollo innen hell
            .Verglasung(15).GWert_tot(17) = 0.07 'Klemmrollo innen dunkel
            .Verglasung(15).GWert_tot(7) = 0.2 'Markise
            .Verglasung(15).GWert_tot(8) = 0.22 'Senkrechtmarkise
            .Verglasung(15).GWert_tot(9) = 0.21 'Rollladen
            .Verglasung(15).GWert_tot(10) = 0.22 'Senkrechtrollladen
            .Verglasung(15).GWert_tot(11) = 0.2 'Lamellenstore hell
            .Verglasung(15).GWert_tot(12) = 0.2 'Vertikalstore hell
            .Verglasung(15).GWert_tot(13) = 0.2 'Rollo aussen dunkel
            .Verglasung(15).Sonnenschutzverglasung = True
            .Verglasung(15).Glastyp = 2
            '17
            .Verglasung(16).Name = "Sonnenschutzglas dreifach mit Edelgasfüllung, zwei Beschichtung"
            .Verglasung(16).UWert = 0.7
            .Verglasung(16).GWert = 0.16
            .Verglasung(16).Teta_e = 0.13
            .Verglasung(16).Teta_D65 = 0.27
            .Verglasung(16).GWert_tot(1) = 0.03 'Rollo innen weiss
            .Verglasung(16).GWert_tot(2) = 0.04 'Rollo innen hell
            .Verglasung(16).GWert_tot(3) = 0.06 'Rollo innen dunkel
            .Verglasung(16).GWert_tot(4) = 0.06 'Rollo innen silber
            .Verglasung(16).GWert_tot(5) = 0.05 'Jalousie innen hell
            .Verglasung(16).GWert_tot(6) = 0.07 'Jalousie innen dunkel
            .Verglasung(16).GWert_tot(14) = 0.02 'Plissee innen hell
            .Verglasung(16).GWert_tot(15) = 0.04 'Plissee innen dunkel
            .Verglasung(16).GWert_tot(16) = 0.04 'Klemmrollo innen hell
            .Verglasung(16).GWert_tot(17) = 0.05 'Klemmrollo innen dunkel
            .Verglasung(16).GWert_tot(7) = 0.14 'Markise
            .Verglasung(16).GWert_tot(8) = 0.15 'Senkrechtmarkise
            .Verglasung(16).GWert_tot(9) = 0.15 'Rollladen
            .Verglasung(16).GWert_tot(10) = 0.15 'Senkrechtrollladen
            .Verglasung(16).GWert_tot(11) = 0.14 'Lamellenstore hell
            .Verglasung(16).GWert_tot(12) = 0.14 'Vertikalstore hell
            .Verglasung(16).GWert_tot(13) = 0.14 'Rollo aussen dunkel
            .Verglasung(16).Sonnenschutzverglasung = True
            .Verglasung(16).Glastyp = 2
            '18
            .Verglasung(17).Name = "Wärmedämmglas zweifach mit Edelgasfüllung, eine Beschichtung, schaltbar"
            ' In both schaltbar rows every GWert_tot holds one value, 0.2 here and 0.17 at index
            ' 18, so the chosen shading makes no difference for them. These lines carry no shading
            ' names, but the indices mean the same as in the other rows.
            .Verglasung(17).UWert = 1.1
            .Verglasung(17).GWert = 0.41
            .Verglasung(17).Teta_e = 0.36
            .Verglasung(17).Teta_D65 = 0.55
            .Verglasung(17).GWert_tot(1) = 0.2
            .Verglasung(17).GWert_tot(2) = 0.2
            .Verglasung(17).GWert_tot(3) = 0.2
            .Verglasung(17).GWert_tot(4) = 0.2
            .Verglasung(17).GWert_tot(5) = 0.2
            .Verglasung(17).GWert_tot(6) = 0.2
            .Verglasung(17).GWert_tot(14) = 0.2
            .Verglasung(17).GWert_tot(15) = 0.2
            .Verglasung(17).GWert_tot(16) = 0.2
            .Verglasung(17).GWert_tot(17) = 0.2
            .Verglasung(17).GWert_tot(7) = 0.2
            .Verglasung(17).GWert_tot(8) = 0.2
            .Verglasung(17).GWert_tot(9) = 0.2
            .Verglasung(17).GWert_tot(10) = 0.2
            .Verglasung(17).GWert_tot(11) = 0.2
            .Verglasung(17).GWert_tot(12) = 0.2
            .Verglasung(17).GWert_tot(13) = 0.2
            .Verglasung(17).Sonnenschutzverglasung = False
            .Verglasung(17).Glastyp = 1
            '19
            .Verglasung(18).Name = "Wärmedämmglas dreifach mit Edelgasfüllung, zwei Beschichtung, schaltbar"
            .Verglasung(18).UWert = 0.7
            .Verglasung(18).GWert = 0.36
            .Verglasung(18).Teta_e = 0.31
            .Verglasung(18).Teta_D65 = 0.51
            .Verglasung(18).GWert_tot(1) = 0.17
            .Verglasung(18).GWert_tot(2) = 0.17
            .Verglasung(18).GWert_tot(3) = 0.17
            .Verglasung(18).GWert_tot(4) = 0.17
            .Verglasung(18).GWert_tot(5) = 0.17
            .Verglasung(18).GWert_tot(6) = 0.17
            .Verglasung(18).GWert_tot(14) = 0.17
            .Verglasung(18).GWert_tot(15) = 0.17
            .Verglasung(18).GWert_tot(16) = 0.17
            .Verglasung(18).GWert_tot(17) = 0.17
            .Verglasung(18).GWert_tot(7) = 0.17
            .Verglasung(18).GWert_tot(8) = 0.17
            .Verglasung(18).GWert_tot(9) = 0.17
            .Verglasung(18).GWert_tot(10) = 0.17
            .Verglasung(18).GWert_tot(11) = 0.17
            .Verglasung(18).GWert_tot(12) = 0.17
            .Verglasung(18).GWert_tot(13) = 0.17
            .Verglasung(18).Sonnenschutzverglasung = False
            .Verglasung(18).Glastyp = 2
            '20
            .Verglasung(19).Name = "Wärmedämmglas zweifach mit Edelgasfüllung (Scheibenzwischenraum)"
            .Verglasung(19).UWert = 1.2
            .Verglasung(19).GWert = 0.64
            .Verglasung(19).Teta_e = 0.56
            .Verglasung(19).Teta_D65 = 0.74
            ' For the two Scheibenzwischenraum rows only indices 1 to 4 and 13 are nonzero; every
            ' other index is written as 0. Because 0 is also the element default, a zero here
            ' cannot be told apart from a slot that was never filled.
            .Verglasung(19).GWert_tot(1) = 0.13
            .Verglasung(19).GWert_tot(2) = 0.14
            .Verglasung(19).GWert_tot(3) = 0.15
            .Verglasung(19).GWert_tot(4) = 0.15
            .Verglasung(19).GWert_tot(5) = 0
            .Verglasung(19).GWert_tot(6) = 0
            .Verglasung(19).GWert_tot(14) = 0
            .Verglasung(19).GWert_tot(15) = 0
            .Verglasung(19).GWert_tot(16) = 0
            .Verglasung(19).GWert_tot(17) = 0
            .Verglasung(19).GWert_tot(7) = 0
            .Verglasung(19).GWert_tot(8) = 0
            .Verglasung(19).GWert_tot(9) = 0
            .Verglasung(19).GWert_tot(10) = 0
            .Verglasung(19).GWert_tot(11) = 0
            .Verglasung(19).GWert_tot(12) = 0
            .Verglasung(19).GWert_tot(13) = 0.17
            .Verglasung(19).Sonnenschutzverglasung = False
            .Verglasung(19).Glastyp = 1
            '21
            .Verglasung(20).Name = "Wärmedämmglas dreifach mit Edelgasfüllung (Scheibenzwischenraum)"
            .Verglasung(20).UWert = 0.6
            .Verglasung(20).GWert = 0.56
            .Verglasung(20).Teta_e = 0.45
            .Verglasung(20).Teta_D65 = 0.68
            .Verglasung(20).GWert_tot(1) = 0.08
            .Verglasung(20).GWert_tot(2) = 0.08
            .Verglasung(20).GWert_tot(3) = 0.09
            .Verglasung(20).GWert_tot(4) = 0.08
            .Verglasung(20).GWert_tot(5) = 0
            .Verglasung(20).GWert_tot(6) = 0
            .Verglasung(20).GWert_tot(14) = 0
            .Verglasung(20).GWert_tot(15) = 0
            .Verglasung(20).GWert_tot(16) = 0
            .Verglasung(20).GWert_tot(17) = 0
            .Verglasung(20).GWert_tot(7) = 0
            .Verglasung(20).GWert_tot(8) = 0
            .Verglasung(20).GWert_tot(9) = 0
            .Verglasung(20).GWert_tot(10) = 0
            .Verglasung(20).GWert_tot(11) = 0
            .Verglasung(20).GWert_tot(12) = 0
            .Verglasung(20).GWert_tot(13) = 0.11
            .Verglasung(20).Sonnenschutzverglasung = False
            .Verglasung(20).Glastyp = 2
            '22
            .Verglasung(21).Name = "Kastenfenster mit innen und außen Einfachglas"
            ' The base values equal index 1 exactly: UWert 2.9, GWert 0.78, Teta_e 0.73, Teta_D65
            ' 0.82. Only GWert_tot differs, and here it is higher for every innen shading, e.g.
            ' 0.25 against 0.08 at index 1. Rows with equal base values can therefore still give
            ' different shaded results.
            .Verglasung(21).UWert = 2.9
            .Verglasung(21).GWert = 0.78
            .Verglasung(21).Teta_e = 0.73
            .Verglasung(21).Teta_D65 = 0.82
            .Verglasung(21).GWert_tot(1) = 0.25 'Rollo innen weiss
            .Verglasung(21).GWert_tot(2) = 0.28 'Rollo innen hell
            .Verglasung(21).GWert_tot(3) = 0.28 'Rollo innen dunkel
            .Verglasung(21).GWert_tot(4) = 0.3 'Rollo innen silber
            .Verglasung(21).GWert_tot(5) = 0.26 'Jalousie innen hell
            .Verglasung(21).GWert_tot(6) = 0.33 'Jalousie innen dunkel
            .Verglasung(21).GWert_tot(14) = 0.22 'Plissee innen hell
            .Verglasung(21).GWert_tot(15) = 0.29 'Plissee innen dunkel
            .Verglasung(21).GWert_tot(16) = 0.28 'Klemmrollo innen hell
            .Verglasung(21).GWert_tot(17) = 0.34 'Klemmrollo innen dunkel
            ' In all three Kastenfenster rows, indices 7 to 13 are 0 and only the innen indices
            ' carry values. Here that is 1 to 6 and 14 to 17.
            .Verglasung(21).GWert_tot(7) = 0 'Markise
            .Verglasung(21).GWert_tot(8) = 0 'Senkrechtmarkise
            .Verglasung(21).GWert_tot(9) = 0 'Rollladen
            .Verglasung(21).GWert_tot(10) = 0 'Senkrechtrollladen
            .Verglasung(21).GWert_tot(11) = 0 'Lamellenstore hell
            .Verglasung(21).GWert_tot(12) = 0 'Vertikalstore hell
            .Verglasung(21).GWert_tot(13) = 0 'Rollo aussen dunkel
            .Verglasung(21).Sonnenschutzverglasung = False
            .Verglasung(21).Glastyp = 0
            '23
            .Verglasung(22).Name = "Kastenfenster Zweifachglas mit Edelgas innen und außen Einfachglas"
            .Verglasung(22).UWert = 0.9
            .Verglasung(22).GWert = 0.58
            .Verglasung(22).Teta_e = 0.5
            .Verglasung(22).Teta_D65 = 0.74
            .Verglasung(22).GWert_tot(1) = 0.12 'Rollo innen weiss
            .Verglasung(22).GWert_tot(2) = 0.12 'Rollo innen hell
            .Verglasung(22).GWert_tot(3) = 0.14 'Rollo innen dunkel
            .Verglasung(22).GWert_tot(4) = 0.13 'Rollo innen silber
            .Verglasung(22).GWert_tot(5) = 0.15 'Jalousie innen hell
            .Verglasung(22).GWert_tot(6) = 0.17 'Jalousie innen dunkel
            .Verglasung(22).GWert_tot(14) = 0.11 'Plissee innen hell
            .Verglasung(22).GWert_tot(15) = 0.13 'Plissee innen dunkel
            .Verglasung(22).GWert_tot(16) = 0.16 'Klemmrollo innen hell
            .Verglasung(22).GWert_tot(17) = 0.18 'Klemmrollo innen dunkel
            .Verglasung(22).GWert_tot(7) = 0 'Markise
            .Verglasung(22).GWert_tot(8) = 0 'Senkrechtmarkise
            .Verglasung(22).GWert_tot(9) = 0 'Rollladen
            .Verglasung(22).GWert_tot(10) = 0 'Senkrechtrollladen
            .Verglasung(22).GWert_tot(11) = 0 'Lamellenstore hell
            .Verglasung(22).GWert_tot(12) = 0 'Vertikalstore hell
            .Verglasung(22).GWert_tot(13) = 0 'Rollo aussen dunkel
            .Verglasung(22).Sonnenschutzverglasung = False
            .Verglasung(22).Glastyp = 1
            '24
            .Verglasung(23).Name = "Kastenfenster Dreifachglas mit Edelgas innen und außen Einfachglas"
            .Verglasung(23).UWert = 0.6
            .Verglasung(23).GWert = 0.49
            .Verglasung(23).Teta_e = 0.4
            .Verglasung(23).Teta_D65 = 0.68
            .Verglasung(23).GWert_tot(1) = 0.08 'Rollo innen weiss
            .Verglasung(23).GWert_tot(2) = 0.08 'Rollo innen hell
            .Verglasung(23).GWert_tot(3) = 0.1 'Rollo innen dunkel
            .Verglasung(23).GWert_tot(4) = 0.09 'Rollo innen silber
            .Verglasung(23).GWert_tot(5) = 0.12 'Jalousie innen hell
            .Verglasung(23).GWert_tot(6) = 0.13 'Jalousie innen dunkel
            .Verglasung(23).GWert_tot(14) = 0.08 'Plissee innen hell
            .Verglasung(23).GWert_tot(15) = 0.09 'Plissee innen dunkel
            .Verglasung(23).GWert_tot(16) = 0.12 'Klemmrollo innen hell
            .Verglasung(23).GWert_tot(17) = 0.13 'Klemmrollo innen dunkel
            .Verglasung(23).GWert_tot(7) = 0 'Markise
            .Verglasung(23).GWert_tot(8) = 0 'Senkrechtmarkise
            .Verglasung(23).GWert_tot(9) = 0 'Rollladen
            .Verglasung(23).GWert_tot(10) = 0 'Senkrechtrollladen
            .Verglasung(23).GWert_tot(11) = 0 'Lamellenstore hell
            .Verglasung(23).GWert_tot(12) = 0 'Vertikalstore hell
            .Verglasung(23).GWert_tot(13) = 0 'Rollo aussen dunkel
            .Verglasung(23).Sonnenschutzverglasung = False
            .Verglasung(23).Glastyp = 2
            '25
            .Verglasung(24).Name = MySprache(My.Settings.Beschriftung_Eigene_Verglasung) & " 1"
            ' Starts the two user entries. The Name set just above is built at load time from
            ' My.Settings.Beschriftung_Eigene_Verglasung passed through MySprache. Only the suffix
            ' " 1" or " 2" tells the two apart. Every value below equals index 4, so the entry
            ' starts as a copy of it. A later call of this sub puts these literals back over
            ' whatever was set in between.
            .Verglasung(24).UWert = 1.4
            .Verglasung(24).GWert = 0.67
            .Verglasung(24).Teta_e = 0.58
            .Verglasung(24).Teta_D65 = 0.78
            .Verglasung(24).GWert_tot(1) = 0.06 'Rollo innen weiss
            .Verglasung(24).GWert_tot(2) = 0.08 'Rollo innen hell
            .Verglasung(24).GWert_tot(3) = 0.15 'Rollo innen dunkel
            .Verglasung(24).GWert_tot(4) = 0.12 'Rollo innen silber
            .Verglasung(24).GWert_tot(5) = 0.14 'Jalousie innen hell
            .Verglasung(24).GWert_tot(6) = 0.16 'Jalousie innen dunkel
            .Verglasung(24).GWert_tot(14) = 0.06 'Plissee innen hell
            .Verglasung(24).GWert_tot(15) = 0.09 'Plissee innen dunkel
            .Verglasung(24).GWert_tot(16) = 0.13 'Klemmrollo innen hell
            .Verglasung(24).GWert_tot(17) = 0.15 'Klemmrollo innen dunkel
            .Verglasung(24).GWert_tot(7) = 0.35 'Markise
            .Verglasung(24).GWert_tot(8) = 0.49 'Senkrechtmarkise
            .Verglasung(24).GWert_tot(9) = 0.42 'Rollladen
            .Verglasung(24).GWert_tot(10) = 0.53 'Senkrechtrollladen
            .Verglasung(24).GWert_tot(11) = 0.34 'Lamellenstore hell
            .Verglasung(24).GWert_tot(12) = 0.36 'Vertikalstore hell
            .Verglasung(24).GWert_tot(13) = 0.39 'Rollo aussen dunkel
            .Verglasung(24).Sonnenschutzverglasung = False
            .Verglasung(24).Glastyp = 1
            '26
            .Verglasung(25).Name = MySprache(My.Settings.Beschriftung_Eigene_Verglasung) & " 2"
            ' Same literals as index 24 except for the " 2" suffix. Each entry got its own
            ' GWert_tot array in the loop above, so the two share no data, and changing one leaves
            ' the other as it is.
            .Verglasung(25).UWert = 1.4
            .Verglasung(25).GWert = 0.67
            .Verglasung(25).Teta_e = 0.58
            .Verglasung(25).Teta_D65 = 0.78
            .Verglasung(25).GWert_tot(1) = 0.06 'Rollo innen weiss
            .Verglasung(25).GWert_tot(2) = 0.08 'Rollo innen hell
            .Verglasung(25).GWert_tot(3) = 0.15 'Rollo innen dunkel
            .Verglasung(25).GWert_tot(4) = 0.12 'Rollo innen silber
            .Verglasung(25).GWert_tot(5) = 0.14 'Jalousie innen hell
            .Verglasung(25).GWert_tot(6) = 0.16 'Jalousie innen dunkel
            .Verglasung(25).GWert_tot(14) = 0.06 'Plissee innen hell
            .Verglasung(25).GWert_tot(15) = 0.09 'Plissee innen dunkel
            .Verglasung(25).GWert_tot(16) = 0.13 'Klemmrollo innen hell
            .Verglasung(25).GWert_tot(17) = 0.15 'Klemmrollo innen dunkel
            .Verglasung(25).GWert_tot(7) = 0.35 'Markise
            .Verglasung(25).GWert_tot(8) = 0.49 'Senkrechtmarkise
            .Verglasung(25).GWert_tot(9) = 0.42 'Rollladen
            .Verglasung(25).GWert_tot(10) = 0.53 'Senkrechtrollladen
            .Verglasung(25).GWert_tot(11) = 0.34 'Lamellenstore hell
            .Verglasung(25).GWert_tot(12) = 0.36 'Vertikalstore hell
            .Verglasung(25).GWert_tot(13) = 0.39 'Rollo aussen dunkel
            .Verglasung(25).Sonnenschutzverglasung = False
            .Verglasung(25).Glastyp = 1

        End With
    End Sub
End Module
