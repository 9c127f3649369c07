/*
 * Computes the thermal transmittance (U-value) of a building component from surface resistances,
 * layer thicknesses and layer conductivities held in public fields. A caller fills the fields,
 * calling Clear first when reusing an object, then calls UWert_Berechnen. That method picks the
 * single-section calculation when none of the section fractions 2 to 4 is positive, and the
 * mixed-section calculation otherwise. Both write their result to VB_UWert. Sections are addressed
 * as indices 1 to 4 and layers as 1 to 15, and section 1 takes whatever share sections 2 to 4
 * leave over.
 */
using System;

namespace DLL_6946
{
    public class Class_UWert
    {
        /// <summary>
        /// Wärmeübergangswiderstand außen
        /// </summary>
        public float VB_Class_RSE;
        /// <summary>
        /// Wärmeübergangswiderstand innen
        /// </summary>
        public float VB_Class_RSI;
        /// <summary>
        /// Anteile der 5 Teilbereiche
        /// </summary>
        public float[] VB_Class_Anteil;
        /// <summary>
        /// Dicke des 5 * 15 Baustoffe
        /// </summary>
        public float[,] VB_Class_BT_Dicke;
        /// <summary>
        /// Wärmeleitfähigkeit des 5 * 15 Baustoffe
        /// </summary>
        public float[,] VB_Class_BT_Lambda;
        /// <summary>
        /// U_Wert der Konstruktion
        /// </summary>
        public float VB_UWert;

        /// <summary>
        /// Konstruktor - setzt die Arraygrenzen der Bauteilaufbauten
        /// </summary>
        public Class_UWert()
        {
            // Sizes allow 1-based indexing: the resistance sums read sections 1 to 4 and layers 1
            // to 15, and index 0 of the second dimension is never filled by Clear.
            VB_Class_Anteil = new float[5];             // 5 Teilbereiche je Schicht möglich, 
            VB_Class_BT_Dicke = new float[5, 16];       // Schichtdicke von 1 bis 15 möglich 
            VB_Class_BT_Lambda = new float[5, 16];      // Lambda von 1 bis 15 möglich
        }

        /// <summary>
        /// Alle Variablen auf NULL setzen
        /// </summary>
        public void Clear()
        {
            // Zeroes the surface resistances, fractions 1 to 4, every layer 1 to 15 of sections 1
            // to 4, and the result, so a refilled object carries no values from an earlier
            // component.
            VB_Class_RSI = 0;
            VB_Class_RSE = 0;


            int C1;
            C1 = 1;
            do
            {
                VB_Class_Anteil[C1] = 0;
                C1 += 1;
            }
            while (!(C1 > 4));

            int C2;
            int C3;
            C2 = 1;
            do
            {
                C3 = 1;
                do
                {
                    VB_Class_BT_Dicke[C2, C3] = 0;
                    VB_Class_BT_Lambda[C2, C3] = 0;
                    C3 += 1;
                }
                while (!(C3 > 15));
                C2 += 1;
            }
            while (!(C2 > 4));

            VB_UWert = 0;
        }

        /// <summary>
        /// U_Wert der Konstruktion berechnen
        /// </summary>
        public void UWert_Berechnen()
        {
            // The non-short-circuit OR evaluates all three fractions. Negative or zero fractions
            // for sections 2 to 4 all send the call to the single-section path, which reads only
            // section 1.
            if (VB_Class_Anteil[2] > 0 | VB_Class_Anteil[3] > 0 | VB_Class_Anteil[4] > 0)
                UWert_Inhomogen();
            else
            {
                UWert_Homogen();
            }
        }

        // Berechnung U-Wert von homogenen Bauteilen
        public void UWert_Homogen()
        {
            float Count;
            float[] Schritt = new float[16];

            // The first pass sums section 1 thickness only to decide whether a component exists.
            // With zero total thickness the result is 0, not 1/(RSI+RSE).
            Count = 0;
            float Dicke = 0;
            do
            {
                Schritt[(int)Math.Round(Count)] = 0;
                Dicke = Dicke + VB_Class_BT_Dicke[1, (int)Math.Round(Count)];
                Count += 1;
            }
            while (!(Count > 15));

            if (Dicke > 0)
            {
                // Schritt[0] accumulates the total resistance, starting from both surface
                // resistances and adding thickness/conductivity per layer. A layer with
                // conductivity 0 adds nothing. Example: RSI 0.13, RSE 0.04 and one layer 0.2 thick
                // with conductivity 0.04 give 0.17 + 5.0 = 5.17, so U is about 0.193.
                Schritt[0] = VB_Class_RSI + VB_Class_RSE;
                Count = 1;
                do
                {
                    if (VB_Class_BT_Lambda[1, (int)Math.Round(Count)] > 0)
                    {
                        Schritt[(int)Math.Round(Count)] = VB_Class_BT_Dicke[1, (int)Math.Round(Count)] / VB_Class_BT_Lambda[1, (int)Math.Round(Count)];
                        Schritt[0] = Schritt[0] + Schritt[(int)Math.Round(Count)];
                    }
                    Count += 1;
                }
                while (!(Count > 15));
                // Float division: a zero total resistance yields infinity here rather than an
                // exception.
                VB_UWert = 1 / Schritt[0];
            }
            else
            {
                VB_UWert = 0;
            }
        }

        // Berechnung U-Wert von inhomogenen Bauteilen
        public void UWert_Inhomogen()
        {
            // BS_1 to BS_4 hold per-layer resistances of each section, with index 0 as the
            // section's total. The _1000 arrays sample each section's conductivity in up to 2000
            // thin slices through the thickness.
            float Count;
            float SA;
            float[] Schritt = new float[16];
            float[] BS_1 = new float[16];
            float[] BS_2 = new float[16];
            float[] BS_3 = new float[16];
            float[] BS_4 = new float[16];
            float[] BS_1_1000 = new float[2001];
            float[] BS_2_1000 = new float[2001];
            float[] BS_3_1000 = new float[2001];
            float[] BS_4_1000 = new float[2001];

            Count = 1;
            do
            {
                BS_1_1000[(int)Math.Round(Count)] = 0;
                BS_2_1000[(int)Math.Round(Count)] = 0;
                BS_3_1000[(int)Math.Round(Count)] = 0;
                BS_4_1000[(int)Math.Round(Count)] = 0;
                Count += 1;
            }
            while (!(Count > 2000));

            Count = 0;
            float Dicke = 0;
            do
            {
                Schritt[(int)Math.Round(Count)] = 0;
                BS_1[(int)Math.Round(Count)] = 0;
                BS_2[(int)Math.Round(Count)] = 0;
                BS_3[(int)Math.Round(Count)] = 0;
                BS_4[(int)Math.Round(Count)] = 0;
                Dicke = Dicke + VB_Class_BT_Dicke[1, (int)Math.Round(Count)] + VB_Class_BT_Dicke[2, (int)Math.Round(Count)] + VB_Class_BT_Dicke[3, (int)Math.Round(Count)] + VB_Class_BT_Dicke[4, (int)Math.Round(Count)];
                Count += 1;
            }
            while (!(Count > 15));

            // The thickness sum spans all four sections, so any section with thickness enables the
            // mixed calculation.
            if (Dicke > 0)
            {
                if (VB_Class_Anteil[2] > 0 | VB_Class_Anteil[3] > 0 | VB_Class_Anteil[4] > 0)
                {
                    // Baustoffe 1 bis 15 von 1 bis 2000
                    float Val_Als_BS;
                    float Val;
                    Val_Als_BS = 0;
                    Count = 1;
                    do
                    {
                        // Dicke is reused as the layer's slice count, thickness times 1000
                        // rounded. Val_Als_BS offsets each layer past the previous ones. Example:
                        // layers 0.05 and 0.1 thick fill slices 1 to 50 and 51 to 150. A section's
                        // slices must total at most 2000, or the index leaves the array.
                        Dicke = (int)Math.Round(VB_Class_BT_Dicke[1, (int)Math.Round(Count)] * 1000);
                        if (Dicke > 0)
                        {
                            for (Val = 1; Val <= Dicke; Val++)
                            {
                                BS_1_1000[(int)Math.Round(Val_Als_BS + Val)] = VB_Class_BT_Lambda[1, (int)Math.Round(Count)];
                            }
                            Val_Als_BS = Val_Als_BS + Dicke;
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));

                    // Each section restarts at slice 1, so slice i lies at the same depth in all
                    // four sections and the later per-slice averaging compares matching positions.
                    Val_Als_BS = 0;
                    Count = 1;
                    do
                    {
                        Dicke = (int)Math.Round(VB_Class_BT_Dicke[2, (int)Math.Round(Count)] * 1000);
                        if (Dicke > 0)
                        {
                            for (Val = 1; Val <= Dicke; Val++)
                            {
                                BS_2_1000[(int)Math.Round(Val_Als_BS + Val)] = VB_Class_BT_Lambda[2, (int)Math.Round(Count)];
                            }
                            Val_Als_BS = Val_Als_BS + Dicke;
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));

                    Val_Als_BS = 0;
                    Count = 1;
                    do
                    {
                        Dicke = (int)Math.Round(VB_Class_BT_Dicke[3, (int)Math.Round(Count)] * 1000);
                        if (Dicke > 0)
                        {
                            for (Val = 1; Val <= Dicke; Val++)
                            {
                                BS_3_1000[(int)Math.Round(Val_Als_BS + Val)] = VB_Class_BT_Lambda[3, (int)Math.Round(Count)];
                            }
                            Val_Als_BS = Val_Als_BS + Dicke;
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));
                    Val_Als_BS = 0;
                    Count = 1;
                    do
                    {
                        Dicke = (int)Math.Round(VB_Class_BT_Dicke[4, (int)Math.Round(Count)] * 1000);
                        if (Dicke > 0)
                        {
                            for (Val = 1; Val <= Dicke; Val++)
                            {
                                BS_4_1000[(int)Math.Round(Val_Als_BS + Val)] = VB_Class_BT_Lambda[4, (int)Math.Round(Count)];
                            }
                            Val_Als_BS = Val_Als_BS + Dicke;
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));

                    // Umrechnung der Anteilprozente
                    float PA;
                    float AA;
                    float BP;
                    float RP;
                    PA = VB_Class_Anteil[2];
                    // Values of at least 0.01 are read as percentages and smaller ones as
                    // fractions already. Example: 20 becomes 0.2, while 0.005 stays 0.005.
                    if (VB_Class_Anteil[2] >= 0.01)
                        PA = (float)(VB_Class_Anteil[2] * 0.01);
                    AA = VB_Class_Anteil[3];
                    if (VB_Class_Anteil[3] >= 0.01)
                        AA = (float)(VB_Class_Anteil[3] * 0.01);
                    BP = VB_Class_Anteil[4];
                    if (VB_Class_Anteil[4] >= 0.01)
                        BP = (float)(VB_Class_Anteil[4] * 0.01);
                    // Section 1 receives the remainder. Example: section 2 at 10 and section 3 at
                    // 5 leave 1 - 0.1 - 0.05 = 0.85.
                    SA = 1 - PA - AA - BP;

                    // Jetzt wird die Dickenmessung ermittelt und Summiert Thema Dämmung
                    RP = 0;
                    Count = 1;
                    do
                    {
                        if ((BS_1_1000[(int)Math.Round(Count)] * SA + BS_2_1000[(int)Math.Round(Count)] * PA + BS_3_1000[(int)Math.Round(Count)] * AA + BS_4_1000[(int)Math.Round(Count)] * BP) > 0)
                            RP = (float)(RP + 0.001 / (BS_1_1000[(int)Math.Round(Count)] * SA + BS_2_1000[(int)Math.Round(Count)] * PA + BS_3_1000[(int)Math.Round(Count)] * AA + BS_4_1000[(int)Math.Round(Count)] * BP));
                        Count += 1;
                    }
                    while (!(Count > 2000));

                    float RL;
                    float RT;
                    // RL is the layer-wise resistance: the averaged slices bounded by both surface
                    // resistances.
                    RL = VB_Class_RSI + RP + VB_Class_RSE;

                    // End der Dickenberechnung

                    // Schichtendickenberechnung

                    Schritt[0] = VB_Class_RSI + VB_Class_RSE;
                    // Each section's path total starts with both surface resistances, so each
                    // BS_x[0] becomes a full resistance from inside to outside through that
                    // section alone.
                    BS_1[0] = VB_Class_RSI + VB_Class_RSE;
                    BS_2[0] = VB_Class_RSI + VB_Class_RSE;
                    BS_3[0] = VB_Class_RSI + VB_Class_RSE;
                    BS_4[0] = VB_Class_RSI + VB_Class_RSE;
                    Count = 1;
                    do
                    {
                        if (VB_Class_BT_Lambda[1, (int)Math.Round(Count)] > 0)
                        {
                            BS_1[(int)Math.Round(Count)] = VB_Class_BT_Dicke[1, (int)Math.Round(Count)] / VB_Class_BT_Lambda[1, (int)Math.Round(Count)];
                            BS_1[0] = BS_1[0] + BS_1[(int)Math.Round(Count)];
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));
                    Count = 1;
                    do
                    {
                        if (VB_Class_BT_Lambda[2, (int)Math.Round(Count)] > 0)
                        {
                            BS_2[(int)Math.Round(Count)] = VB_Class_BT_Dicke[2, (int)Math.Round(Count)] / VB_Class_BT_Lambda[2, (int)Math.Round(Count)];
                            BS_2[0] = BS_2[0] + BS_2[(int)Math.Round(Count)];
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));
                    Count = 1;
                    do
                    {
                        if (VB_Class_BT_Lambda[3, (int)Math.Round(Count)] > 0)
                        {
                            BS_3[(int)Math.Round(Count)] = VB_Class_BT_Dicke[3, (int)Math.Round(Count)] / VB_Class_BT_Lambda[3, (int)Math.Round(Count)];
                            BS_3[0] = BS_3[0] + BS_3[(int)Math.Round(Count)];
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));
                    Count = 1;
                    do
                    {
                        if (VB_Class_BT_Lambda[4, (int)Math.Round(Count)] > 0)
                        {
                            BS_4[(int)Math.Round(Count)] = VB_Class_BT_Dicke[4, (int)Math.Round(Count)] / VB_Class_BT_Lambda[4, (int)Math.Round(Count)];
                            BS_4[0] = BS_4[0] + BS_4[(int)Math.Round(Count)];
                        }
                        Count += 1;
                    }
                    while (!(Count > 15));
                    float RK;
                    RK = 0;

                    // The sections act as parallel paths: their conductances, weighted by area
                    // share, add up. A section whose total is 0 is left out. Example: share 0.8 at
                    // resistance 2.0 and share 0.2 at resistance 1.0 give RK = 0.4 + 0.2 = 0.6, so
                    // RT is about 1.667.
                    if (BS_1[0] != 0)
                        RK = RK + SA / BS_1[0];
                    if (BS_2[0] != 0)
                        RK = RK + PA / BS_2[0];
                    if (BS_3[0] != 0)
                        RK = RK + AA / BS_3[0];
                    if (BS_4[0] != 0)
                        RK = RK + BP / BS_4[0];

                    RT = 1 / RK;
                    // RK is reused for the mean of the path-wise RT and the layer-wise RL.
                    // Example: RT 1.667 and RL 1.5 give 1.583, so U is about 0.632.
                    RK = (RT + RL) / 2;

                    VB_UWert = 1 / RK;
                }
                else
                {
                    // Reached only when this method is called directly with no positive fraction
                    // in sections 2 to 4, since UWert_Berechnen does not route such input here.
                    VB_UWert = 0;
                }
            }
            else
            {
                VB_UWert = 0;
            }
        }
    }
}
