/*
 * Supplies a fixed palette of named colors as static get-only properties, each getter returning a
 * Color built from four integer literals whose fourth value is 255 in every entry. There are no
 * fields and no shared state, and nothing is cached: every read runs the Color constructor again.
 * Because of that, callers may read the properties in any order, from any number of places, and
 * changing a value they received never affects what a later read returns. Entries are listed in
 * alphabetical order of name, ignoring case, so a new color can be slotted in where a reader
 * scanning the list would expect it.
 */
using System.Drawing;

namespace altaVio.Graphics
{
    /// <summary>
    /// Declares only static properties, so the class carries no state of its own. It is not marked
    /// static, which means new ColorByNames() compiles and yields an object with nothing beyond the
    /// members every object has. Every literal passed to a constructor here lies between 0 and 255.
    /// To add a color, copy one block and keep the four-argument form with 255 last. Names are
    /// case-sensitive C# identifiers, and many join words with only the first letter capitalised,
    /// so callers must match the exact spelling shown.
    /// </summary>
    public class ColorByNames
    {
        /// <summary>
        /// Built from 93, 138 and 168, which as two-digit hex pairs are 5D, 8A and A8. The same
        /// conversion lets any entry in this class be checked by hand against a hex code: divide by
        /// 16 for the first digit and take the remainder for the second.
        /// </summary>
        public static Color AirForceBlue
        {
            get { return new Color(93, 138, 168, 255);}
        }


        /// <summary>
        /// 240, 248 and 255 convert to F0, F8 and FF. With all three leading arguments this close
        /// to the top of the range, this is one of the lightest entries. White near the end of the
        /// class uses 255 in every slot.
        /// </summary>
        public static Color AliceBlue
        {
            get { return new Color(240, 248, 255, 255);}
        }


        /// <summary>
        /// Shares no argument with Crimson further down (220, 20, 60). Here the first argument is 7
        /// higher at 227, the second 18 higher at 38 and the third 6 lower at 54. Entries whose
        /// names share a word are separate literals and do not derive from each other.
        /// </summary>
        public static Color AlizarinCrimson
        {
            get { return new Color(227, 38, 54, 255);}
        }


        public static Color Almond
        {
            get { return new Color(239, 222, 205, 255);}
        }


        public static Color Amaranth
        {
            get { return new Color(229, 43, 80, 255);}
        }


        /// <summary>
        /// 255, 191 and 0 convert to FF, BF and 00. Chromeyellow (255, 167, 0) differs from this
        /// entry only in the second argument, which is 24 lower there.
        /// </summary>
        public static Color Amber
        {
            get { return new Color(255, 191, 0, 255);}
        }


        /// <summary>
        /// The lowercase r is part of the identifier as written. Since C# names are case-sensitive,
        /// a reference spelled with a capital R would not resolve to this member.
        /// </summary>
        public static Color Americanrose
        {
            get { return new Color(255, 3, 62, 255);}
        }


        public static Color Amethyst
        {
            get { return new Color(153, 102, 204, 255);}
        }


        public static Color AndroidGreen
        {
            get { return new Color(164, 198, 57, 255);}
        }


        public static Color AntiFlashWhite
        {
            get { return new Color(242, 243, 244, 255);}
        }


        public static Color AntiqueBrass
        {
            get { return new Color(205, 149, 117, 255);}
        }


        public static Color AntiqueFuchsia
        {
            get { return new Color(145, 92, 131, 255);}
        }


        public static Color AntiqueWhite
        {
            get { return new Color(250, 235, 215, 255);}
        }


        /// <summary>
        /// Only the second argument is non-zero. Other entries of that shape include Green at 255,
        /// Electricgreen at 254, Islamicgreen at 144, Hookersgreen at 112 and Pakistangreen at 102.
        /// This entry sits at 128, hex 80.
        /// </summary>
        public static Color Ao
        {
            get { return new Color(0, 128, 0, 255);}
        }


        public static Color AppleGreen
        {
            get { return new Color(141, 182, 0, 255);}
        }


        public static Color Apricot
        {
            get { return new Color(251, 206, 177, 255);}
        }


        /// <summary>
        /// Returns 0, 255, 255. Cyan further down is 0, 183, 235, so the two names give visibly
        /// different values here and are not interchangeable. Turquoiseblue (0, 255, 239) and
        /// Azuremist (240, 255, 255) each change a single slot of this entry.
        /// </summary>
        public static Color Aqua
        {
            get { return new Color(0, 255, 255, 255);}
        }


        /// <summary>
        /// 127, 255 and 212 convert to 7F, FF and D4. The first argument, 127, is 255 divided by 2
        /// and rounded down, the same middle value Orange and Azure use in one slot.
        /// </summary>
        public static Color Aquamarine
        {
            get { return new Color(127, 255, 212, 255);}
        }


        /// <summary>
        /// Joins two words with only the first letter capitalised, like many entries here, while
        /// others such as AirForceBlue capitalise each word. Code referencing a color has to use
        /// whichever form this class declares.
        /// </summary>
        public static Color Armygreen
        {
            get { return new Color(75, 83, 32, 255);}
        }


        public static Color Arsenic
        {
            get { return new Color(59, 68, 75, 255);}
        }


        public static Color Arylideyellow
        {
            get { return new Color(233, 214, 107, 255);}
        }


        public static Color Ashgray
        {
            get { return new Color(178, 190, 181, 255);}
        }


        public static Color Asparagus
        {
            get { return new Color(135, 169, 107, 255);}
        }


        public static Color Atomictangerine
        {
            get { return new Color(255, 153, 102, 255);}
        }


        public static Color Auburn
        {
            get { return new Color(165, 42, 42, 255);}
        }


        public static Color Aureolin
        {
            get { return new Color(253, 238, 0, 255);}
        }


        /// <summary>
        /// The three leading arguments, 110, 127 and 128, are close together, so the result sits
        /// near the gray axis. The spread from smallest to largest is only 18.
        /// </summary>
        public static Color AuroMetalSaurus
        {
            get { return new Color(110, 127, 128, 255);}
        }


        /// <summary>
        /// 255, 32 and 82 convert to FF, 20 and 52.
        /// </summary>
        public static Color Awesome
        {
            get { return new Color(255, 32, 82, 255);}
        }


        /// <summary>
        /// In 0, 127, 255 the middle argument is just under half of 255. That places this entry
        /// between Blue (0, 0, 255) and Aqua (0, 255, 255) along the second slot, with the other
        /// two slots unchanged.
        /// </summary>
        public static Color Azure
        {
            get { return new Color(0, 127, 255, 255);}
        }


        /// <summary>
        /// 240, 255, 255 is Aqua's 0, 255, 255 with the first argument raised to 240. Lightcyan
        /// uses 224 in that slot with the same other two values, so the three form a short run
        /// differing only in the first argument.
        /// </summary>
        public static Color Azuremist
        {
            get { return new Color(240, 255, 255, 255);}
        }


        public static Color Babyblue
        {
            get { return new Color(137, 207, 240, 255);}
        }


        public static Color Babyblueeyes
        {
            get { return new Color(161, 202, 241, 255);}
        }


        public static Color Babypink
        {
            get { return new Color(244, 194, 194, 255);}
        }


        public static Color BallBlue
        {
            get { return new Color(33, 171, 205, 255);}
        }


        public static Color BananaMania
        {
            get { return new Color(250, 231, 181, 255);}
        }


        public static Color Bananayellow
        {
            get { return new Color(255, 225, 53, 255);}
        }


        /// <summary>
        /// 132, 132, 130 is not an exact gray, because the third argument is 2 below the other two.
        /// In Gray, Darkgray and Silver all three leading arguments match.
        /// </summary>
        public static Color Battleshipgray
        {
            get { return new Color(132, 132, 130, 255);}
        }


        public static Color Bazaar
        {
            get { return new Color(152, 119, 123, 255);}
        }


        public static Color Beaublue
        {
            get { return new Color(188, 212, 230, 255);}
        }


        public static Color Beaver
        {
            get { return new Color(159, 129, 112, 255);}
        }


        /// <summary>
        /// 245, 245, 220 shares its first two arguments with Whitesmoke's 245, 245, 245 and has a
        /// third argument 25 lower.
        /// </summary>
        public static Color Beige
        {
            get { return new Color(245, 245, 220, 255);}
        }


        /// <summary>
        /// 255, 228, 196 shares its first two arguments with Mistyrose (255, 228, 225). Only the
        /// third separates the two, by 29.
        /// </summary>
        public static Color Bisque
        {
            get { return new Color(255, 228, 196, 255);}
        }


        public static Color Bistre
        {
            get { return new Color(61, 43, 31, 255);}
        }


        public static Color Bittersweet
        {
            get { return new Color(254, 111, 94, 255);}
        }


        /// <summary>
        /// All three leading arguments are 0, the bottom of the range, and the fourth is 255 as
        /// everywhere else. White near the end of the class is the opposite case, with 255 in all
        /// four slots.
        /// </summary>
        public static Color Black
        {
            get { return new Color(0, 0, 0, 255);}
        }


        public static Color BlanchedAlmond
        {
            get { return new Color(255, 235, 205, 255);}
        }


        public static Color BleudeFrance
        {
            get { return new Color(49, 140, 231, 255);}
        }


        public static Color BlizzardBlue
        {
            get { return new Color(172, 229, 238, 255);}
        }


        public static Color Blond
        {
            get { return new Color(250, 240, 190, 255);}
        }


        /// <summary>
        /// Only the third argument is non-zero. Navy (0, 0, 128), Darkblue (0, 0, 139), Dukeblue
        /// (0, 0, 156) and Mediumblue (0, 0, 205) share this shape with smaller values in that
        /// slot.
        /// </summary>
        public static Color Blue
        {
            get { return new Color(0, 0, 255, 255);}
        }


        public static Color BlueBell
        {
            get { return new Color(162, 162, 208, 255);}
        }


        /// <summary>
        /// 102, 153 and 204 rise by 51 each step, and 51 is one fifth of 255. In hex that is 66, 99
        /// and CC.
        /// </summary>
        public static Color BlueGray
        {
            get { return new Color(102, 153, 204, 255);}
        }


        public static Color Bluegreen
        {
            get { return new Color(0, 221, 221, 255);}
        }


        public static Color Blueviolet
        {
            get { return new Color(138, 43, 226, 255);}
        }


        public static Color Blush
        {
            get { return new Color(222, 93, 131, 255);}
        }


        public static Color Bole
        {
            get { return new Color(121, 68, 59, 255);}
        }


        public static Color Bondiblue
        {
            get { return new Color(0, 149, 182, 255);}
        }


        public static Color BostonUniversityRed
        {
            get { return new Color(204, 0, 0, 255);}
        }


        public static Color Brandeisblue
        {
            get { return new Color(0, 112, 255, 255);}
        }


        public static Color Brass
        {
            get { return new Color(181, 166, 66, 255);}
        }


        public static Color Brickred
        {
            get { return new Color(203, 65, 84, 255);}
        }


        public static Color Brightcerulean
        {
            get { return new Color(29, 172, 214, 255);}
        }


        /// <summary>
        /// 102, 255 and 0 convert to 66, FF and 00. The first argument matches BlueGray's first
        /// value, 102.
        /// </summary>
        public static Color Brightgreen
        {
            get { return new Color(102, 255, 0, 255);}
        }


        public static Color Brightlavender
        {
            get { return new Color(191, 148, 228, 255);}
        }


        public static Color Brightmaroon
        {
            get { return new Color(195, 33, 72, 255);}
        }


        public static Color Brightpink
        {
            get { return new Color(255, 0, 127, 255);}
        }


        public static Color Brightturquoise
        {
            get { return new Color(8, 232, 222, 255);}
        }


        public static Color Brightube
        {
            get { return new Color(209, 159, 232, 255);}
        }


        public static Color Brilliantlavender
        {
            get { return new Color(244, 187, 255, 255);}
        }


        public static Color Brilliantrose
        {
            get { return new Color(255, 85, 163, 255);}
        }


        public static Color Brinkpink
        {
            get { return new Color(251, 96, 127, 255);}
        }


        public static Color Britishracinggreen
        {
            get { return new Color(0, 66, 37, 255);}
        }


        public static Color Bronze
        {
            get { return new Color(205, 127, 50, 255);}
        }


        /// <summary>
        /// In 150, 75, 0 the second argument is exactly half the first (150 / 2 = 75) and the third
        /// is 0. Chocolate (123, 63, 0) and Ginger (176, 101, 0) also end in 0, but their second
        /// argument is not half the first.
        /// </summary>
        public static Color Brown
        {
            get { return new Color(150, 75, 0, 255);}
        }


        public static Color Bubblegum
        {
            get { return new Color(255, 193, 204, 255);}
        }


        public static Color Bubbles
        {
            get { return new Color(231, 254, 255, 255);}
        }


        public static Color Buff
        {
            get { return new Color(240, 220, 130, 255);}
        }


        public static Color Bulgarianrose
        {
            get { return new Color(72, 6, 7, 255);}
        }


        public static Color Burgundy
        {
            get { return new Color(128, 0, 32, 255);}
        }


        public static Color Burlywood
        {
            get { return new Color(222, 184, 135, 255);}
        }


        public static Color Burntorange
        {
            get { return new Color(204, 85, 0, 255);}
        }


        public static Color Burntsienna
        {
            get { return new Color(233, 116, 81, 255);}
        }


        public static Color Burntumber
        {
            get { return new Color(138, 51, 36, 255);}
        }


        public static Color Byzantine
        {
            get { return new Color(189, 51, 164, 255);}
        }


        public static Color Byzantium
        {
            get { return new Color(112, 41, 99, 255);}
        }


        /// <summary>
        /// Cadet (83, 104, 114), Cadetblue (95, 158, 160) and Cadetgray (145, 163, 176) are three
        /// separate literals. The suffix changes the value, not just the name.
        /// </summary>
        public static Color Cadet
        {
            get { return new Color(83, 104, 114, 255);}
        }


        public static Color Cadetblue
        {
            get { return new Color(95, 158, 160, 255);}
        }


        public static Color Cadetgray
        {
            get { return new Color(145, 163, 176, 255);}
        }


        public static Color CadmiumGreen
        {
            get { return new Color(0, 107, 60, 255);}
        }


        public static Color CadmiumOrange
        {
            get { return new Color(237, 135, 45, 255);}
        }


        public static Color CadmiumRed
        {
            get { return new Color(227, 0, 34, 255);}
        }


        public static Color CadmiumYellow
        {
            get { return new Color(255, 246, 0, 255);}
        }


        public static Color CalPolyPomonagreen
        {
            get { return new Color(30, 77, 43, 255);}
        }


        public static Color CambridgeBlue
        {
            get { return new Color(163, 193, 173, 255);}
        }


        public static Color Camel
        {
            get { return new Color(193, 154, 107, 255);}
        }


        public static Color Camouflagegreen
        {
            get { return new Color(120, 134, 107, 255);}
        }


        public static Color Canaryyellow
        {
            get { return new Color(255, 239, 0, 255);}
        }


        public static Color Candyapplered
        {
            get { return new Color(255, 8, 0, 255);}
        }


        public static Color Candypink
        {
            get { return new Color(228, 113, 122, 255);}
        }


        public static Color Capri
        {
            get { return new Color(0, 191, 255, 255);}
        }


        public static Color Caputmortuum
        {
            get { return new Color(89, 39, 32, 255);}
        }


        public static Color Cardinal
        {
            get { return new Color(196, 30, 58, 255);}
        }


        public static Color Caribbeangreen
        {
            get { return new Color(0, 204, 153, 255);}
        }


        public static Color Carmine
        {
            get { return new Color(150, 0, 24, 255);}
        }


        public static Color Carminepink
        {
            get { return new Color(235, 76, 66, 255);}
        }


        public static Color Carminered
        {
            get { return new Color(255, 0, 56, 255);}
        }


        public static Color Carnationpink
        {
            get { return new Color(255, 166, 201, 255);}
        }


        public static Color Carnelian
        {
            get { return new Color(179, 27, 27, 255);}
        }


        public static Color Carolinablue
        {
            get { return new Color(153, 186, 221, 255);}
        }


        public static Color Carrotorange
        {
            get { return new Color(237, 145, 33, 255);}
        }


        public static Color Ceil
        {
            get { return new Color(146, 161, 207, 255);}
        }


        public static Color Celadon
        {
            get { return new Color(172, 225, 175, 255);}
        }


        public static Color Celestialblue
        {
            get { return new Color(73, 151, 208, 255);}
        }


        public static Color Cerise
        {
            get { return new Color(222, 49, 99, 255);}
        }


        public static Color Cerisepink
        {
            get { return new Color(236, 59, 131, 255);}
        }


        public static Color Cerulean
        {
            get { return new Color(0, 123, 167, 255);}
        }


        public static Color Ceruleanblue
        {
            get { return new Color(42, 82, 190, 255);}
        }


        /// <summary>
        /// 0, 122, 165 sits next to Cerulean's 0, 123, 167 just above, differing by 1 in the second
        /// argument and 2 in the third. The two are still distinct values.
        /// </summary>
        public static Color CGBlue
        {
            get { return new Color(0, 122, 165, 255);}
        }


        public static Color CGRed
        {
            get { return new Color(224, 60, 49, 255);}
        }


        public static Color Chamoisee
        {
            get { return new Color(160, 120, 90, 255);}
        }


        public static Color Champagne
        {
            get { return new Color(247, 231, 206, 255);}
        }


        public static Color Charcoal
        {
            get { return new Color(54, 69, 79, 255);}
        }


        /// <summary>
        /// 223, 255, 0 converts to DF, FF and 00. Lime (191, 255, 0) and Electriclime (204, 255, 0)
        /// differ from this entry only in the first argument.
        /// </summary>
        public static Color Chartreuse
        {
            get { return new Color(223, 255, 0, 255);}
        }


        public static Color Cherryblossompink
        {
            get { return new Color(255, 183, 197, 255);}
        }


        public static Color Chestnut
        {
            get { return new Color(205, 92, 92, 255);}
        }


        public static Color Chocolate
        {
            get { return new Color(123, 63, 0, 255);}
        }


        public static Color Chromeyellow
        {
            get { return new Color(255, 167, 0, 255);}
        }


        public static Color Cinereous
        {
            get { return new Color(152, 129, 123, 255);}
        }


        public static Color Cinnabar
        {
            get { return new Color(227, 66, 52, 255);}
        }


        public static Color Cinnamon
        {
            get { return new Color(210, 105, 30, 255);}
        }


        public static Color Citrine
        {
            get { return new Color(228, 208, 10, 255);}
        }


        public static Color Classicrose
        {
            get { return new Color(251, 204, 231, 255);}
        }


        public static Color Cobalt
        {
            get { return new Color(0, 71, 171, 255);}
        }


        public static Color Coffee
        {
            get { return new Color(200, 100, 40, 255);}
        }


        public static Color Columbiablue
        {
            get { return new Color(155, 221, 255, 255);}
        }


        public static Color Coolblack
        {
            get { return new Color(0, 46, 99, 255);}
        }


        public static Color Coolgray
        {
            get { return new Color(140, 146, 172, 255);}
        }


        public static Color Copper
        {
            get { return new Color(184, 115, 51, 255);}
        }


        public static Color Copperrose
        {
            get { return new Color(153, 102, 102, 255);}
        }


        public static Color Coquelicot
        {
            get { return new Color(255, 56, 0, 255);}
        }


        public static Color Coral
        {
            get { return new Color(255, 127, 80, 255);}
        }


        public static Color Coralpink
        {
            get { return new Color(248, 131, 121, 255);}
        }


        public static Color Coralred
        {
            get { return new Color(255, 64, 64, 255);}
        }


        public static Color Cordovan
        {
            get { return new Color(137, 63, 69, 255);}
        }


        public static Color Corn
        {
            get { return new Color(251, 236, 93, 255);}
        }


        public static Color Cornflowerblue
        {
            get { return new Color(100, 149, 237, 255);}
        }


        /// <summary>
        /// 255, 248, 220 shares its first two arguments with Cosmiclatte (255, 248, 231), which
        /// sits 11 higher in the third slot.
        /// </summary>
        public static Color Cornsilk
        {
            get { return new Color(255, 248, 220, 255);}
        }


        public static Color Cosmiclatte
        {
            get { return new Color(255, 248, 231, 255);}
        }


        public static Color Cottoncandy
        {
            get { return new Color(255, 188, 217, 255);}
        }


        public static Color Cream
        {
            get { return new Color(255, 253, 208, 255);}
        }


        /// <summary>
        /// 220, 20 and 60 convert to DC, 14 and 3C. Crimsonglory (190, 0, 50) and AlizarinCrimson
        /// (227, 38, 54) are unrelated literals despite the shared word.
        /// </summary>
        public static Color Crimson
        {
            get { return new Color(220, 20, 60, 255);}
        }


        public static Color Crimsonglory
        {
            get { return new Color(190, 0, 50, 255);}
        }


        /// <summary>
        /// 0, 183, 235 converts to 00, B7 and EB. This is not the 0, 255, 255 returned by Aqua, so
        /// callers wanting that value read Aqua instead.
        /// </summary>
        public static Color Cyan
        {
            get { return new Color(0, 183, 235, 255);}
        }


        /// <summary>
        /// 255, 255, 49 is Yellow's 255, 255, 0 with 49 in the third slot. UnmellowYellow uses 102
        /// there, and LaserLemon instead moves to 254, 254, 34.
        /// </summary>
        public static Color Daffodil
        {
            get { return new Color(255, 255, 49, 255);}
        }


        public static Color Dandelion
        {
            get { return new Color(240, 225, 48, 255);}
        }


        public static Color Darkblue
        {
            get { return new Color(0, 0, 139, 255);}
        }


        public static Color Darkbrown
        {
            get { return new Color(101, 67, 33, 255);}
        }


        public static Color Darkbyzantium
        {
            get { return new Color(93, 57, 84, 255);}
        }


        public static Color Darkcandyapplered
        {
            get { return new Color(164, 0, 0, 255);}
        }


        public static Color Darkcerulean
        {
            get { return new Color(8, 69, 126, 255);}
        }


        public static Color Darkchampagne
        {
            get { return new Color(194, 178, 128, 255);}
        }


        public static Color Darkchestnut
        {
            get { return new Color(152, 105, 96, 255);}
        }


        public static Color Darkcoral
        {
            get { return new Color(205, 91, 69, 255);}
        }


        public static Color Darkcyan
        {
            get { return new Color(0, 139, 139, 255);}
        }


        /// <summary>
        /// 83, 104, 120 shares its first two arguments with Cadet (83, 104, 114). Only the third
        /// argument separates them, by 6.
        /// </summary>
        public static Color Darkelectricblue
        {
            get { return new Color(83, 104, 120, 255);}
        }


        public static Color Darkgoldenrod
        {
            get { return new Color(184, 134, 11, 255);}
        }


        /// <summary>
        /// Uses 169 in each of the first three slots. That is higher than Gray's 128, so this entry
        /// is the lighter of the two, while Dimgray at 105 is below both.
        /// </summary>
        public static Color Darkgray
        {
            get { return new Color(169, 169, 169, 255);}
        }


        /// <summary>
        /// 1, 50, 32 starts at 1, not 0. Forestgreen (1, 68, 33) and Pinegreen (1, 121, 111) also
        /// start at 1.
        /// </summary>
        public static Color Darkgreen
        {
            get { return new Color(1, 50, 32, 255);}
        }


        public static Color Darkjunglegreen
        {
            get { return new Color(26, 36, 33, 255);}
        }


        public static Color Darkkhaki
        {
            get { return new Color(189, 183, 107, 255);}
        }


        public static Color Darklava
        {
            get { return new Color(72, 60, 50, 255);}
        }


        public static Color Darklavender
        {
            get { return new Color(115, 79, 150, 255);}
        }


        /// <summary>
        /// 139, 0, 139 has equal first and third arguments and a zero middle. Fuchsia (255, 0,
        /// 255), Deepmagenta (204, 0, 204) and Patriarch (128, 0, 128) share that shape.
        /// </summary>
        public static Color Darkmagenta
        {
            get { return new Color(139, 0, 139, 255);}
        }


        public static Color Darkmidnightblue
        {
            get { return new Color(0, 51, 102, 255);}
        }


        public static Color Darkolivegreen
        {
            get { return new Color(85, 107, 47, 255);}
        }


        /// <summary>
        /// 255, 140, 0 has a higher second argument than Orange's 255, 127, 0. The two differ by 13
        /// in that slot only.
        /// </summary>
        public static Color Darkorange
        {
            get { return new Color(255, 140, 0, 255);}
        }


        public static Color Darkorchid
        {
            get { return new Color(153, 50, 204, 255);}
        }


        public static Color Darkpastelblue
        {
            get { return new Color(119, 158, 203, 255);}
        }


        public static Color Darkpastelgreen
        {
            get { return new Color(3, 192, 60, 255);}
        }


        public static Color Darkpastelpurple
        {
            get { return new Color(150, 111, 214, 255);}
        }


        public static Color Darkpastelred
        {
            get { return new Color(194, 59, 34, 255);}
        }


        public static Color Darkpink
        {
            get { return new Color(231, 84, 128, 255);}
        }


        public static Color Darkpowderblue
        {
            get { return new Color(0, 51, 153, 255);}
        }


        public static Color Darkraspberry
        {
            get { return new Color(135, 38, 87, 255);}
        }


        /// <summary>
        /// 139, 0, 0 sits between Maroon (128, 0, 0) and Red (255, 0, 0) in the first argument,
        /// with the other two slots at 0 in all three.
        /// </summary>
        public static Color Darkred
        {
            get { return new Color(139, 0, 0, 255);}
        }


        public static Color Darksalmon
        {
            get { return new Color(233, 150, 122, 255);}
        }


        public static Color Darkscarlet
        {
            get { return new Color(86, 3, 25, 255);}
        }


        public static Color Darkseagreen
        {
            get { return new Color(143, 188, 143, 255);}
        }


        /// <summary>
        /// 60, 20, 20 differs from Sealbrown (50, 20, 20) only by 10 in the first argument. Sienna
        /// itself is 136, 45, 23.
        /// </summary>
        public static Color Darksienna
        {
            get { return new Color(60, 20, 20, 255);}
        }


        public static Color Darkslateblue
        {
            get { return new Color(72, 61, 139, 255);}
        }


        public static Color Darkslategray
        {
            get { return new Color(47, 79, 79, 255);}
        }


        public static Color Darkspringgreen
        {
            get { return new Color(23, 114, 69, 255);}
        }


        public static Color Darktan
        {
            get { return new Color(145, 129, 81, 255);}
        }


        public static Color Darktangerine
        {
            get { return new Color(255, 168, 18, 255);}
        }


        public static Color Darkterracotta
        {
            get { return new Color(204, 78, 92, 255);}
        }


        public static Color Darkturquoise
        {
            get { return new Color(0, 206, 209, 255);}
        }


        public static Color Darkviolet
        {
            get { return new Color(148, 0, 211, 255);}
        }


        public static Color Dartmouthgreen
        {
            get { return new Color(0, 105, 62, 255);}
        }


        /// <summary>
        /// Uses 85 in all three leading slots, one third of 255 (85 × 3 = 255), hex 55. Onyx at 15
        /// and Dimgray at 105 are other equal-valued entries.
        /// </summary>
        public static Color Davysgray
        {
            get { return new Color(85, 85, 85, 255);}
        }


        public static Color Debianred
        {
            get { return new Color(215, 10, 83, 255);}
        }


        public static Color Deepcarmine
        {
            get { return new Color(169, 32, 62, 255);}
        }


        public static Color Deepcarminepink
        {
            get { return new Color(239, 48, 56, 255);}
        }


        public static Color Deepcarrotorange
        {
            get { return new Color(233, 105, 44, 255);}
        }


        public static Color Deepcerise
        {
            get { return new Color(218, 50, 135, 255);}
        }


        public static Color Deepchampagne
        {
            get { return new Color(250, 214, 165, 255);}
        }


        public static Color Deepchestnut
        {
            get { return new Color(185, 78, 72, 255);}
        }


        public static Color Deepfuchsia
        {
            get { return new Color(193, 84, 193, 255);}
        }


        public static Color Deepjunglegreen
        {
            get { return new Color(0, 75, 73, 255);}
        }


        public static Color Deeplilac
        {
            get { return new Color(153, 85, 187, 255);}
        }


        public static Color Deepmagenta
        {
            get { return new Color(204, 0, 204, 255);}
        }


        public static Color Deeppeach
        {
            get { return new Color(255, 203, 164, 255);}
        }


        public static Color Deeppink
        {
            get { return new Color(255, 20, 147, 255);}
        }


        public static Color Deepsaffron
        {
            get { return new Color(255, 153, 51, 255);}
        }


        /// <summary>
        /// 21, 96 and 189 convert to 15, 60 and BD.
        /// </summary>
        public static Color Denim
        {
            get { return new Color(21, 96, 189, 255);}
        }


        public static Color Desertsand
        {
            get { return new Color(237, 201, 175, 255);}
        }


        public static Color Dimgray
        {
            get { return new Color(105, 105, 105, 255);}
        }


        public static Color Dodgerblue
        {
            get { return new Color(30, 144, 255, 255);}
        }


        public static Color Dogwoodrose
        {
            get { return new Color(215, 24, 104, 255);}
        }


        public static Color Dollarbill
        {
            get { return new Color(133, 187, 101, 255);}
        }


        public static Color Drab
        {
            get { return new Color(150, 113, 23, 255);}
        }


        public static Color Dukeblue
        {
            get { return new Color(0, 0, 156, 255);}
        }


        public static Color Earthyellow
        {
            get { return new Color(225, 169, 95, 255);}
        }


        public static Color Eggplant
        {
            get { return new Color(97, 64, 81, 255);}
        }


        public static Color Eggshell
        {
            get { return new Color(240, 234, 214, 255);}
        }


        public static Color Egyptianblue
        {
            get { return new Color(16, 52, 166, 255);}
        }


        public static Color Electricblue
        {
            get { return new Color(125, 249, 255, 255);}
        }


        public static Color Electriccrimson
        {
            get { return new Color(255, 0, 63, 255);}
        }


        /// <summary>
        /// 0, 254, 0 is one below Green's 0, 255, 0 in the second argument and otherwise identical.
        /// The two are separate literals one step apart.
        /// </summary>
        public static Color Electricgreen
        {
            get { return new Color(0, 254, 0, 255);}
        }


        public static Color Electricindigo
        {
            get { return new Color(111, 0, 255, 255);}
        }


        public static Color Electriclime
        {
            get { return new Color(204, 255, 0, 255);}
        }


        public static Color Electricpurple
        {
            get { return new Color(191, 0, 255, 255);}
        }


        public static Color Electricultramarine
        {
            get { return new Color(63, 0, 255, 255);}
        }


        public static Color Electricviolet
        {
            get { return new Color(143, 0, 255, 255);}
        }


        /// <summary>
        /// 255, 254, 0 sits one step below Yellow (255, 255, 0) in the middle argument, the same
        /// one-step gap Electricgreen has from Green.
        /// </summary>
        public static Color Electricyellow
        {
            get { return new Color(255, 254, 0, 255);}
        }


        public static Color Emerald
        {
            get { return new Color(80, 200, 120, 255);}
        }


        public static Color Etonblue
        {
            get { return new Color(150, 200, 162, 255);}
        }


        public static Color Falured
        {
            get { return new Color(128, 24, 24, 255);}
        }


        public static Color Fandango
        {
            get { return new Color(181, 51, 137, 255);}
        }


        public static Color Fashionfuchsia
        {
            get { return new Color(244, 0, 161, 255);}
        }


        public static Color Fawn
        {
            get { return new Color(229, 170, 112, 255);}
        }


        public static Color Feldgrau
        {
            get { return new Color(77, 93, 83, 255);}
        }


        public static Color Ferngreen
        {
            get { return new Color(79, 121, 66, 255);}
        }


        public static Color FerrariRed
        {
            get { return new Color(255, 40, 0, 255);}
        }


        public static Color Fielddrab
        {
            get { return new Color(108, 84, 30, 255);}
        }


        public static Color Firebrick
        {
            get { return new Color(178, 34, 34, 255);}
        }


        public static Color Fireenginered
        {
            get { return new Color(206, 32, 41, 255);}
        }


        public static Color Flame
        {
            get { return new Color(226, 88, 34, 255);}
        }


        public static Color Flamingopink
        {
            get { return new Color(252, 142, 172, 255);}
        }


        public static Color Flavescent
        {
            get { return new Color(247, 233, 142, 255);}
        }


        public static Color Flax
        {
            get { return new Color(238, 220, 130, 255);}
        }


        public static Color Floralwhite
        {
            get { return new Color(255, 250, 240, 255);}
        }


        public static Color Folly
        {
            get { return new Color(255, 0, 79, 255);}
        }


        /// <summary>
        /// 1, 68, 33 converts to 01, 44, 21. It shares the leading 1 with Darkgreen.
        /// </summary>
        public static Color Forestgreen
        {
            get { return new Color(1, 68, 33, 255);}
        }


        public static Color Frenchbeige
        {
            get { return new Color(166, 123, 91, 255);}
        }


        public static Color Frenchblue
        {
            get { return new Color(0, 114, 187, 255);}
        }


        public static Color Frenchlilac
        {
            get { return new Color(134, 96, 142, 255);}
        }


        public static Color Frenchrose
        {
            get { return new Color(246, 74, 138, 255);}
        }


        /// <summary>
        /// Returns 255, 0, 255. Magenta further down is 202, 31, 123, so these two names give
        /// different values here.
        /// </summary>
        public static Color Fuchsia
        {
            get { return new Color(255, 0, 255, 255);}
        }


        public static Color Fuchsiapink
        {
            get { return new Color(255, 119, 255, 255);}
        }


        public static Color Fulvous
        {
            get { return new Color(228, 132, 0, 255);}
        }


        public static Color FuzzyWuzzy
        {
            get { return new Color(204, 102, 102, 255);}
        }


        /// <summary>
        /// 220 in each of the first three slots, hex DC. It falls between Lightgray (211) and
        /// Whitesmoke (245).
        /// </summary>
        public static Color Gainsboro
        {
            get { return new Color(220, 220, 220, 255);}
        }


        public static Color Gamboge
        {
            get { return new Color(228, 155, 15, 255);}
        }


        public static Color Ghostwhite
        {
            get { return new Color(248, 248, 255, 255);}
        }


        public static Color Ginger
        {
            get { return new Color(176, 101, 0, 255);}
        }


        public static Color Glaucous
        {
            get { return new Color(96, 130, 182, 255);}
        }


        /// <summary>
        /// 212, 175 and 55 convert to D4, AF and 37. Goldenyellow (255, 223, 0) and Goldenpoppy
        /// (252, 194, 0) are brighter entries with a zero third argument.
        /// </summary>
        public static Color Gold
        {
            get { return new Color(212, 175, 55, 255);}
        }


        public static Color Goldenbrown
        {
            get { return new Color(153, 101, 21, 255);}
        }


        public static Color Goldenpoppy
        {
            get { return new Color(252, 194, 0, 255);}
        }


        public static Color Goldenrod
        {
            get { return new Color(218, 165, 32, 255);}
        }


        public static Color Goldenyellow
        {
            get { return new Color(255, 223, 0, 255);}
        }


        public static Color GrannySmithApple
        {
            get { return new Color(168, 228, 160, 255);}
        }


        /// <summary>
        /// 128 in each of the first three slots, hex 80. Equal leading arguments produce the grays
        /// here; Silver (192), Lightgray (211), Gainsboro (220) and Whitesmoke (245) are lighter
        /// ones, and Dimgray (105) and Davysgray (85) darker.
        /// </summary>
        public static Color Gray
        {
            get { return new Color(128, 128, 128, 255);}
        }


        public static Color Grayasparagus
        {
            get { return new Color(70, 89, 69, 255);}
        }


        /// <summary>
        /// Returns 0, 255, 0. Lime (191, 255, 0) and Limegreen (50, 205, 50) are separate entries
        /// with other values, and Ao supplies 0, 128, 0.
        /// </summary>
        public static Color Green
        {
            get { return new Color(0, 255, 0, 255);}
        }


        public static Color Greenyellow
        {
            get { return new Color(173, 255, 47, 255);}
        }


        public static Color Grullo
        {
            get { return new Color(169, 154, 134, 255);}
        }


        public static Color Guppiegreen
        {
            get { return new Color(0, 255, 127, 255);}
        }


        public static Color Halayaube
        {
            get { return new Color(102, 56, 84, 255);}
        }


        public static Color Hanblue
        {
            get { return new Color(68, 108, 207, 255);}
        }


        public static Color Hanpurple
        {
            get { return new Color(82, 24, 250, 255);}
        }


        public static Color Harlequin
        {
            get { return new Color(63, 255, 0, 255);}
        }


        public static Color Harvardcrimson
        {
            get { return new Color(201, 0, 22, 255);}
        }


        public static Color HarvestGold
        {
            get { return new Color(218, 145, 0, 255);}
        }


        public static Color Heliotrope
        {
            get { return new Color(223, 115, 255, 255);}
        }


        public static Color Honeydew
        {
            get { return new Color(240, 255, 240, 255);}
        }


        public static Color Hookersgreen
        {
            get { return new Color(0, 112, 0, 255);}
        }


        public static Color Hotmagenta
        {
            get { return new Color(255, 29, 206, 255);}
        }


        /// <summary>
        /// 255, 105 and 180 convert to FF, 69 and B4.
        /// </summary>
        public static Color Hotpink
        {
            get { return new Color(255, 105, 180, 255);}
        }


        public static Color Huntergreen
        {
            get { return new Color(53, 94, 59, 255);}
        }


        public static Color Iceberg
        {
            get { return new Color(113, 166, 210, 255);}
        }


        public static Color Icterine
        {
            get { return new Color(252, 247, 94, 255);}
        }


        public static Color Inchworm
        {
            get { return new Color(178, 236, 93, 255);}
        }


        public static Color Indiagreen
        {
            get { return new Color(19, 136, 8, 255);}
        }


        public static Color Indianyellow
        {
            get { return new Color(227, 168, 87, 255);}
        }


        /// <summary>
        /// 0, 65, 106 has a zero first argument and its largest value in the third. Persianindigo
        /// (50, 18, 122) and Electricindigo (111, 0, 255) carry unrelated values.
        /// </summary>
        public static Color Indigo
        {
            get { return new Color(0, 65, 106, 255);}
        }


        public static Color InternationalKleinBlue
        {
            get { return new Color(0, 47, 167, 255);}
        }


        public static Color Internationalorange
        {
            get { return new Color(255, 79, 0, 255);}
        }


        public static Color Iris
        {
            get { return new Color(90, 79, 207, 255);}
        }


        public static Color Isabelline
        {
            get { return new Color(244, 240, 236, 255);}
        }


        public static Color Islamicgreen
        {
            get { return new Color(0, 144, 0, 255);}
        }


        /// <summary>
        /// 255, 255, 240 is White with the third argument lowered by 15.
        /// </summary>
        public static Color Ivory
        {
            get { return new Color(255, 255, 240, 255);}
        }


        public static Color Jade
        {
            get { return new Color(0, 168, 107, 255);}
        }


        public static Color Jasmine
        {
            get { return new Color(248, 222, 126, 255);}
        }


        public static Color Jasper
        {
            get { return new Color(215, 59, 62, 255);}
        }


        public static Color Jazzberryjam
        {
            get { return new Color(165, 11, 94, 255);}
        }


        public static Color Jonquil
        {
            get { return new Color(250, 218, 94, 255);}
        }


        public static Color Junebud
        {
            get { return new Color(189, 218, 87, 255);}
        }


        public static Color Junglegreen
        {
            get { return new Color(41, 171, 135, 255);}
        }


        public static Color Kellygreen
        {
            get { return new Color(76, 187, 23, 255);}
        }


        /// <summary>
        /// 195, 176, 145. Darkkhaki (189, 183, 107) has a second argument 7 higher than this, so
        /// the Dark prefix does not lower every slot.
        /// </summary>
        public static Color Khaki
        {
            get { return new Color(195, 176, 145, 255);}
        }


        public static Color KUCrimson
        {
            get { return new Color(232, 0, 13, 255);}
        }


        public static Color Languidlavender
        {
            get { return new Color(214, 202, 221, 255);}
        }


        public static Color Lapislazuli
        {
            get { return new Color(38, 97, 156, 255);}
        }


        public static Color LaSalleGreen
        {
            get { return new Color(8, 120, 48, 255);}
        }


        public static Color LaserLemon
        {
            get { return new Color(254, 254, 34, 255);}
        }


        public static Color Lava
        {
            get { return new Color(207, 16, 32, 255);}
        }


        /// <summary>
        /// 181, 126, 220. Lavendermist (230, 230, 250) is much lighter, and each Lavender-prefixed
        /// entry after this one carries its own unrelated literal.
        /// </summary>
        public static Color Lavender
        {
            get { return new Color(181, 126, 220, 255);}
        }


        public static Color Lavenderblue
        {
            get { return new Color(204, 204, 255, 255);}
        }


        public static Color Lavenderblush
        {
            get { return new Color(255, 240, 245, 255);}
        }


        public static Color Lavendergray
        {
            get { return new Color(196, 195, 208, 255);}
        }


        public static Color Lavenderindigo
        {
            get { return new Color(148, 87, 235, 255);}
        }


        public static Color Lavendermagenta
        {
            get { return new Color(238, 130, 238, 255);}
        }


        /// <summary>
        /// 230, 230 and 250 convert to E6, E6 and FA. The first two arguments are equal and the
        /// third is higher.
        /// </summary>
        public static Color Lavendermist
        {
            get { return new Color(230, 230, 250, 255);}
        }


        public static Color Lavenderpink
        {
            get { return new Color(251, 174, 210, 255);}
        }


        public static Color Lavenderpurple
        {
            get { return new Color(150, 123, 182, 255);}
        }


        public static Color Lavenderrose
        {
            get { return new Color(251, 160, 227, 255);}
        }


        public static Color Lawngreen
        {
            get { return new Color(124, 252, 0, 255);}
        }


        public static Color Lemon
        {
            get { return new Color(255, 247, 0, 255);}
        }


        public static Color Lemonchiffon
        {
            get { return new Color(255, 250, 205, 255);}
        }


        public static Color Lightapricot
        {
            get { return new Color(253, 213, 177, 255);}
        }


        public static Color Lightblue
        {
            get { return new Color(173, 216, 230, 255);}
        }


        public static Color Lightbrown
        {
            get { return new Color(181, 101, 29, 255);}
        }


        public static Color Lightcarminepink
        {
            get { return new Color(230, 103, 113, 255);}
        }


        public static Color Lightcoral
        {
            get { return new Color(240, 128, 128, 255);}
        }


        public static Color Lightcornflowerblue
        {
            get { return new Color(147, 204, 234, 255);}
        }


        public static Color LightCrimson
        {
            get { return new Color(245, 105, 145, 255);}
        }


        public static Color Lightcyan
        {
            get { return new Color(224, 255, 255, 255);}
        }


        public static Color Lightfuchsiapink
        {
            get { return new Color(249, 132, 239, 255);}
        }


        public static Color Lightgoldenrodyellow
        {
            get { return new Color(250, 250, 210, 255);}
        }


        /// <summary>
        /// 211 in each of the first three slots, between Silver's 192 and Gainsboro's 220.
        /// </summary>
        public static Color Lightgray
        {
            get { return new Color(211, 211, 211, 255);}
        }


        /// <summary>
        /// In 144, 238, 144 the first and third arguments are equal and the middle is higher.
        /// Palegreen (152, 251, 152) and Mintgreen (152, 255, 152) keep the same shape.
        /// </summary>
        public static Color Lightgreen
        {
            get { return new Color(144, 238, 144, 255);}
        }


        public static Color Lightkhaki
        {
            get { return new Color(240, 230, 140, 255);}
        }


        public static Color Lightmauve
        {
            get { return new Color(220, 208, 255, 255);}
        }


        public static Color Lightpastelpurple
        {
            get { return new Color(177, 156, 217, 255);}
        }


        public static Color Lightpink
        {
            get { return new Color(255, 182, 193, 255);}
        }


        public static Color Lightsalmon
        {
            get { return new Color(255, 160, 122, 255);}
        }


        public static Color Lightsalmonpink
        {
            get { return new Color(255, 153, 153, 255);}
        }


        public static Color Lightseagreen
        {
            get { return new Color(32, 178, 170, 255);}
        }


        public static Color Lightskyblue
        {
            get { return new Color(135, 206, 250, 255);}
        }


        public static Color Lightslategray
        {
            get { return new Color(119, 136, 153, 255);}
        }


        public static Color Lighttaupe
        {
            get { return new Color(179, 139, 109, 255);}
        }


        public static Color LightThulianpink
        {
            get { return new Color(230, 143, 172, 255);}
        }


        public static Color Lightyellow
        {
            get { return new Color(255, 255, 237, 255);}
        }


        public static Color Lilac
        {
            get { return new Color(200, 162, 200, 255);}
        }


        /// <summary>
        /// 191, 255, 0 differs from Chartreuse (223, 255, 0) only in the first argument. It is not
        /// the 0, 255, 0 returned by Green.
        /// </summary>
        public static Color Lime
        {
            get { return new Color(191, 255, 0, 255);}
        }


        /// <summary>
        /// 50, 205 and 50 convert to 32, CD and 32. The first and third arguments are equal.
        /// </summary>
        public static Color Limegreen
        {
            get { return new Color(50, 205, 50, 255);}
        }


        public static Color Lincolngreen
        {
            get { return new Color(25, 89, 5, 255);}
        }


        /// <summary>
        /// 250, 240 and 230 convert to FA, F0 and E6, falling by 10 each slot.
        /// </summary>
        public static Color Linen
        {
            get { return new Color(250, 240, 230, 255);}
        }


        public static Color Liver
        {
            get { return new Color(83, 75, 79, 255);}
        }


        public static Color Lust
        {
            get { return new Color(230, 32, 32, 255);}
        }


        /// <summary>
        /// Returns 202, 31, 123, unlike Fuchsia's 255, 0, 255. Darkmagenta and Deepmagenta keep the
        /// equal first-and-third shape, but this entry does not.
        /// </summary>
        public static Color Magenta
        {
            get { return new Color(202, 31, 123, 255);}
        }


        public static Color Magicmint
        {
            get { return new Color(170, 240, 209, 255);}
        }


        public static Color Magnolia
        {
            get { return new Color(248, 244, 255, 255);}
        }


        public static Color Mahogany
        {
            get { return new Color(192, 64, 0, 255);}
        }


        public static Color MajorelleBlue
        {
            get { return new Color(96, 80, 220, 255);}
        }


        public static Color Malachite
        {
            get { return new Color(11, 218, 81, 255);}
        }


        public static Color Manatee
        {
            get { return new Color(151, 154, 170, 255);}
        }


        public static Color MangoTango
        {
            get { return new Color(255, 130, 67, 255);}
        }


        /// <summary>
        /// 128, 0, 0 converts to 80, 00 and 00. Olive (128, 128, 0), Teal (0, 128, 128), Navy (0,
        /// 0, 128) and Patriarch (128, 0, 128) likewise use only 128 and 0 in their leading slots.
        /// </summary>
        public static Color Maroon
        {
            get { return new Color(128, 0, 0, 255);}
        }


        public static Color Mauve
        {
            get { return new Color(224, 176, 255, 255);}
        }


        public static Color Mauvelous
        {
            get { return new Color(239, 152, 170, 255);}
        }


        public static Color Mauvetaupe
        {
            get { return new Color(145, 95, 109, 255);}
        }


        public static Color Mayablue
        {
            get { return new Color(115, 194, 251, 255);}
        }


        public static Color Meatbrown
        {
            get { return new Color(229, 183, 59, 255);}
        }


        public static Color Mediumaquamarine
        {
            get { return new Color(102, 221, 170, 255);}
        }


        public static Color Mediumblue
        {
            get { return new Color(0, 0, 205, 255);}
        }


        public static Color Mediumcandyapplered
        {
            get { return new Color(226, 6, 44, 255);}
        }


        public static Color Mediumcarmine
        {
            get { return new Color(175, 64, 53, 255);}
        }


        public static Color Mediumchampagne
        {
            get { return new Color(243, 229, 171, 255);}
        }


        public static Color Mediumelectricblue
        {
            get { return new Color(3, 80, 150, 255);}
        }


        public static Color Mediumjunglegreen
        {
            get { return new Color(28, 53, 45, 255);}
        }


        public static Color Mediumlavendermagenta
        {
            get { return new Color(221, 160, 221, 255);}
        }


        public static Color Mediumorchid
        {
            get { return new Color(186, 85, 211, 255);}
        }


        public static Color MediumPersianblue
        {
            get { return new Color(0, 103, 165, 255);}
        }


        public static Color Mediumpurple
        {
            get { return new Color(147, 112, 219, 255);}
        }


        public static Color Mediumredviolet
        {
            get { return new Color(187, 51, 133, 255);}
        }


        public static Color Mediumseagreen
        {
            get { return new Color(60, 179, 113, 255);}
        }


        public static Color Mediumslateblue
        {
            get { return new Color(123, 104, 238, 255);}
        }


        public static Color Mediumspringbud
        {
            get { return new Color(201, 220, 135, 255);}
        }


        public static Color Mediumspringgreen
        {
            get { return new Color(0, 250, 154, 255);}
        }


        public static Color Mediumtaupe
        {
            get { return new Color(103, 76, 71, 255);}
        }


        public static Color Mediumtealblue
        {
            get { return new Color(0, 84, 180, 255);}
        }


        public static Color Mediumturquoise
        {
            get { return new Color(72, 209, 204, 255);}
        }


        public static Color Mediumvioletred
        {
            get { return new Color(199, 21, 133, 255);}
        }


        public static Color Melon
        {
            get { return new Color(253, 188, 180, 255);}
        }


        /// <summary>
        /// 25, 25 and 112 convert to 19, 19 and 70. The first two arguments are equal and the third
        /// is larger.
        /// </summary>
        public static Color Midnightblue
        {
            get { return new Color(25, 25, 112, 255);}
        }


        public static Color Midnightgreen
        {
            get { return new Color(0, 73, 83, 255);}
        }


        public static Color Mikadoyellow
        {
            get { return new Color(255, 196, 12, 255);}
        }


        public static Color Mint
        {
            get { return new Color(62, 180, 137, 255);}
        }


        public static Color Mintcream
        {
            get { return new Color(245, 255, 250, 255);}
        }


        public static Color Mintgreen
        {
            get { return new Color(152, 255, 152, 255);}
        }


        public static Color Mistyrose
        {
            get { return new Color(255, 228, 225, 255);}
        }


        public static Color Moonstoneblue
        {
            get { return new Color(115, 169, 194, 255);}
        }


        /// <summary>
        /// The trailing 19 is part of the identifier, not an argument. The value is 174, 12, 0.
        /// </summary>
        public static Color Mordantred19
        {
            get { return new Color(174, 12, 0, 255);}
        }


        public static Color Mossgreen
        {
            get { return new Color(173, 223, 173, 255);}
        }


        public static Color MountainMeadow
        {
            get { return new Color(48, 186, 143, 255);}
        }


        public static Color Mountbattenpink
        {
            get { return new Color(153, 122, 141, 255);}
        }


        public static Color MSUGreen
        {
            get { return new Color(24, 69, 59, 255);}
        }


        public static Color Mulberry
        {
            get { return new Color(197, 75, 140, 255);}
        }


        public static Color Mustard
        {
            get { return new Color(255, 219, 88, 255);}
        }


        public static Color Myrtle
        {
            get { return new Color(33, 66, 30, 255);}
        }


        public static Color Nadeshikopink
        {
            get { return new Color(246, 173, 198, 255);}
        }


        public static Color Napiergreen
        {
            get { return new Color(42, 128, 0, 255);}
        }


        public static Color Navajowhite
        {
            get { return new Color(255, 222, 173, 255);}
        }


        /// <summary>
        /// Returns 0, 0, 128. Darkblue is 0, 0, 139, so this entry has the smaller third argument
        /// of the two.
        /// </summary>
        public static Color Navy
        {
            get { return new Color(0, 0, 128, 255);}
        }


        public static Color NeonCarrot
        {
            get { return new Color(255, 163, 67, 255);}
        }


        public static Color Neonfuchsia
        {
            get { return new Color(254, 89, 194, 255);}
        }


        public static Color Neongreen
        {
            get { return new Color(57, 255, 20, 255);}
        }


        public static Color Nonphotoblue
        {
            get { return new Color(164, 221, 237, 255);}
        }


        public static Color OceanBoatBlue
        {
            get { return new Color(0, 119, 190, 255);}
        }


        public static Color Ochre
        {
            get { return new Color(204, 119, 34, 255);}
        }


        public static Color Oldgold
        {
            get { return new Color(207, 181, 59, 255);}
        }


        public static Color Oldlace
        {
            get { return new Color(253, 245, 230, 255);}
        }


        public static Color Oldlavender
        {
            get { return new Color(121, 104, 120, 255);}
        }


        public static Color Oldmauve
        {
            get { return new Color(103, 49, 71, 255);}
        }


        public static Color Oldrose
        {
            get { return new Color(192, 128, 129, 255);}
        }


        /// <summary>
        /// 128, 128, 0 equals Gray with the third argument set to 0.
        /// </summary>
        public static Color Olive
        {
            get { return new Color(128, 128, 0, 255);}
        }


        /// <summary>
        /// 107, 142, 35. OliveDrab7 directly below (60, 52, 31) is a separate entry, and the 7 is
        /// only part of its identifier.
        /// </summary>
        public static Color OliveDrab
        {
            get { return new Color(107, 142, 35, 255);}
        }


        public static Color OliveDrab7
        {
            get { return new Color(60, 52, 31, 255);}
        }


        public static Color Olivine
        {
            get { return new Color(154, 185, 115, 255);}
        }


        /// <summary>
        /// 15 in each of the first three slots, hex 0F. Smokyblack (16, 12, 8) has similar values
        /// that are not all equal.
        /// </summary>
        public static Color Onyx
        {
            get { return new Color(15, 15, 15, 255);}
        }


        public static Color Operamauve
        {
            get { return new Color(183, 132, 167, 255);}
        }


        /// <summary>
        /// In 255, 127, 0, 127 is 255 / 2 rounded down. Darkorange has 140 in that slot and
        /// Orangepeel 159.
        /// </summary>
        public static Color Orange
        {
            get { return new Color(255, 127, 0, 255);}
        }


        public static Color Orangepeel
        {
            get { return new Color(255, 159, 0, 255);}
        }


        public static Color Orangered
        {
            get { return new Color(255, 69, 0, 255);}
        }


        public static Color Orchid
        {
            get { return new Color(218, 112, 214, 255);}
        }


        /// <summary>
        /// 153, 0, 0 sits between Darkred (139) and Red (255) in the first argument, with the other
        /// two at 0.
        /// </summary>
        public static Color OUCrimsonRed
        {
            get { return new Color(153, 0, 0, 255);}
        }


        public static Color OuterSpace
        {
            get { return new Color(65, 74, 76, 255);}
        }


        public static Color OutrageousOrange
        {
            get { return new Color(255, 110, 74, 255);}
        }


        public static Color OxfordBlue
        {
            get { return new Color(0, 33, 71, 255);}
        }


        public static Color Pakistangreen
        {
            get { return new Color(0, 102, 0, 255);}
        }


        public static Color Palatinateblue
        {
            get { return new Color(39, 59, 226, 255);}
        }


        public static Color Palatinatepurple
        {
            get { return new Color(104, 40, 96, 255);}
        }


        public static Color Paleblue
        {
            get { return new Color(175, 238, 238, 255);}
        }


        public static Color Palebrown
        {
            get { return new Color(152, 118, 84, 255);}
        }


        public static Color Palecerulean
        {
            get { return new Color(155, 196, 226, 255);}
        }


        public static Color Palechestnut
        {
            get { return new Color(221, 173, 175, 255);}
        }


        public static Color Palecopper
        {
            get { return new Color(218, 138, 103, 255);}
        }


        public static Color Palecornflowerblue
        {
            get { return new Color(171, 205, 239, 255);}
        }


        public static Color Palegold
        {
            get { return new Color(230, 190, 138, 255);}
        }


        public static Color Palegoldenrod
        {
            get { return new Color(238, 232, 170, 255);}
        }


        public static Color Palegreen
        {
            get { return new Color(152, 251, 152, 255);}
        }


        public static Color Palemagenta
        {
            get { return new Color(249, 132, 229, 255);}
        }


        public static Color Palepink
        {
            get { return new Color(250, 218, 221, 255);}
        }


        public static Color Paleredviolet
        {
            get { return new Color(219, 112, 147, 255);}
        }


        public static Color Palerobineggblue
        {
            get { return new Color(150, 222, 209, 255);}
        }


        public static Color Palesilver
        {
            get { return new Color(201, 192, 187, 255);}
        }


        public static Color Palespringbud
        {
            get { return new Color(236, 235, 189, 255);}
        }


        public static Color Paletaupe
        {
            get { return new Color(188, 152, 126, 255);}
        }


        public static Color Pansypurple
        {
            get { return new Color(120, 24, 74, 255);}
        }


        public static Color Papayawhip
        {
            get { return new Color(255, 239, 213, 255);}
        }


        public static Color Pastelblue
        {
            get { return new Color(174, 198, 207, 255);}
        }


        public static Color Pastelbrown
        {
            get { return new Color(131, 105, 83, 255);}
        }


        public static Color Pastelgray
        {
            get { return new Color(207, 207, 196, 255);}
        }


        public static Color Pastelgreen
        {
            get { return new Color(119, 221, 119, 255);}
        }


        public static Color Pastelmagenta
        {
            get { return new Color(244, 154, 194, 255);}
        }


        public static Color Pastelorange
        {
            get { return new Color(255, 179, 71, 255);}
        }


        public static Color Pastelpink
        {
            get { return new Color(255, 209, 220, 255);}
        }


        public static Color Pastelpurple
        {
            get { return new Color(179, 158, 181, 255);}
        }


        public static Color Pastelred
        {
            get { return new Color(255, 105, 97, 255);}
        }


        public static Color Pastelviolet
        {
            get { return new Color(203, 153, 201, 255);}
        }


        public static Color Pastelyellow
        {
            get { return new Color(253, 253, 150, 255);}
        }


        /// <summary>
        /// 128, 0, 128. Purple below is 159, 0, 197, so the entry with both non-zero slots equal to
        /// 128 is this one, not Purple.
        /// </summary>
        public static Color Patriarch
        {
            get { return new Color(128, 0, 128, 255);}
        }


        /// <summary>
        /// 64, 64, 79 has equal first and second arguments and a third 15 higher.
        /// </summary>
        public static Color Paynesgray
        {
            get { return new Color(64, 64, 79, 255);}
        }


        public static Color Peach
        {
            get { return new Color(255, 229, 180, 255);}
        }


        public static Color Peachorange
        {
            get { return new Color(255, 204, 153, 255);}
        }


        public static Color Peachpuff
        {
            get { return new Color(255, 218, 185, 255);}
        }


        public static Color Peachyellow
        {
            get { return new Color(250, 223, 173, 255);}
        }


        public static Color Pear
        {
            get { return new Color(209, 226, 49, 255);}
        }


        public static Color PearlAqua
        {
            get { return new Color(136, 216, 192, 255);}
        }


        public static Color Peridot
        {
            get { return new Color(230, 226, 0, 255);}
        }


        public static Color Persianblue
        {
            get { return new Color(28, 57, 187, 255);}
        }


        public static Color Persiangreen
        {
            get { return new Color(0, 166, 147, 255);}
        }


        public static Color Persianindigo
        {
            get { return new Color(50, 18, 122, 255);}
        }


        public static Color Persianorange
        {
            get { return new Color(217, 144, 88, 255);}
        }


        public static Color Persianpink
        {
            get { return new Color(247, 127, 190, 255);}
        }


        public static Color Persianplum
        {
            get { return new Color(112, 28, 28, 255);}
        }


        public static Color Persianred
        {
            get { return new Color(204, 51, 51, 255);}
        }


        public static Color Persianrose
        {
            get { return new Color(254, 40, 162, 255);}
        }


        public static Color Persimmon
        {
            get { return new Color(236, 88, 0, 255);}
        }


        public static Color Phlox
        {
            get { return new Color(223, 0, 255, 255);}
        }


        public static Color Phthaloblue
        {
            get { return new Color(0, 15, 137, 255);}
        }


        public static Color Phthalogreen
        {
            get { return new Color(18, 53, 36, 255);}
        }


        public static Color Piggypink
        {
            get { return new Color(253, 221, 230, 255);}
        }


        public static Color Pinegreen
        {
            get { return new Color(1, 121, 111, 255);}
        }


        /// <summary>
        /// 255, 192 and 203 convert to FF, C0 and CB.
        /// </summary>
        public static Color Pink
        {
            get { return new Color(255, 192, 203, 255);}
        }


        public static Color Pinkpearl
        {
            get { return new Color(231, 172, 207, 255);}
        }


        public static Color PinkSherbet
        {
            get { return new Color(247, 143, 167, 255);}
        }


        public static Color Pistachio
        {
            get { return new Color(147, 197, 114, 255);}
        }


        public static Color Platinum
        {
            get { return new Color(229, 228, 226, 255);}
        }


        /// <summary>
        /// 142, 69, 133 does not have equal first and third arguments. Mediumlavendermagenta (221,
        /// 160, 221) and Lavendermagenta (238, 130, 238) have that shape instead.
        /// </summary>
        public static Color Plum
        {
            get { return new Color(142, 69, 133, 255);}
        }


        public static Color PortlandOrange
        {
            get { return new Color(255, 90, 54, 255);}
        }


        public static Color Powderblue
        {
            get { return new Color(176, 224, 230, 255);}
        }


        public static Color Princetonorange
        {
            get { return new Color(255, 143, 0, 255);}
        }


        public static Color Prussianblue
        {
            get { return new Color(0, 49, 83, 255);}
        }


        public static Color Puce
        {
            get { return new Color(204, 136, 153, 255);}
        }


        public static Color Pumpkin
        {
            get { return new Color(255, 117, 24, 255);}
        }


        /// <summary>
        /// 159, 0, 197. Vividviolet (159, 0, 255) shares the first two arguments and differs only
        /// in the third, by 58.
        /// </summary>
        public static Color Purple
        {
            get { return new Color(159, 0, 197, 255);}
        }


        public static Color PurpleHeart
        {
            get { return new Color(105, 53, 156, 255);}
        }


        public static Color Purplemountainmajesty
        {
            get { return new Color(150, 120, 182, 255);}
        }


        public static Color Purplepizzazz
        {
            get { return new Color(254, 78, 218, 255);}
        }


        public static Color Purpletaupe
        {
            get { return new Color(80, 64, 77, 255);}
        }


        public static Color Quartz
        {
            get { return new Color(81, 72, 79, 255);}
        }


        public static Color RadicalRed
        {
            get { return new Color(255, 53, 94, 255);}
        }


        public static Color Raspberry
        {
            get { return new Color(227, 11, 93, 255);}
        }


        public static Color Raspberrypink
        {
            get { return new Color(226, 80, 152, 255);}
        }


        public static Color Raspberryrose
        {
            get { return new Color(179, 68, 108, 255);}
        }


        public static Color Rawumber
        {
            get { return new Color(130, 102, 68, 255);}
        }


        public static Color Razzledazzlerose
        {
            get { return new Color(255, 51, 204, 255);}
        }


        public static Color Razzmatazz
        {
            get { return new Color(227, 37, 107, 255);}
        }


        /// <summary>
        /// Only the first argument is non-zero. Green and Blue follow the same pattern of one 255
        /// and two zeros in the other slots.
        /// </summary>
        public static Color Red
        {
            get { return new Color(255, 0, 0, 255);}
        }


        public static Color Redwood
        {
            get { return new Color(171, 78, 82, 255);}
        }


        public static Color Regalia
        {
            get { return new Color(82, 45, 128, 255);}
        }


        /// <summary>
        /// 0, 64, 64. Warmblack (0, 66, 66) differs by 2 in each of the last two leading slots.
        /// </summary>
        public static Color Richblack
        {
            get { return new Color(0, 64, 64, 255);}
        }


        public static Color Richbrilliantlavender
        {
            get { return new Color(241, 167, 254, 255);}
        }


        public static Color Richcarmine
        {
            get { return new Color(215, 0, 64, 255);}
        }


        public static Color Richelectricblue
        {
            get { return new Color(8, 146, 208, 255);}
        }


        public static Color Richlavender
        {
            get { return new Color(167, 107, 207, 255);}
        }


        public static Color Richlilac
        {
            get { return new Color(182, 102, 210, 255);}
        }


        public static Color Richmaroon
        {
            get { return new Color(176, 48, 96, 255);}
        }


        public static Color Riflegreen
        {
            get { return new Color(65, 72, 51, 255);}
        }


        public static Color Robineggblue
        {
            get { return new Color(0, 204, 204, 255);}
        }


        public static Color Rosebonbon
        {
            get { return new Color(249, 66, 158, 255);}
        }


        public static Color Roseebony
        {
            get { return new Color(103, 72, 70, 255);}
        }


        public static Color Rosegold
        {
            get { return new Color(183, 110, 121, 255);}
        }


        public static Color Rosepink
        {
            get { return new Color(255, 102, 204, 255);}
        }


        public static Color Rosequartz
        {
            get { return new Color(170, 152, 169, 255);}
        }


        public static Color Rosetaupe
        {
            get { return new Color(144, 93, 93, 255);}
        }


        public static Color Rosewood
        {
            get { return new Color(101, 0, 11, 255);}
        }


        public static Color Rossocorsa
        {
            get { return new Color(212, 0, 0, 255);}
        }


        public static Color Rosybrown
        {
            get { return new Color(188, 143, 143, 255);}
        }


        public static Color Royalazure
        {
            get { return new Color(0, 56, 168, 255);}
        }


        /// <summary>
        /// 0, 35, 102. Royalazure just above is 0, 56, 168, so the two differ in both non-zero
        /// slots.
        /// </summary>
        public static Color Royalblue
        {
            get { return new Color(0, 35, 102, 255);}
        }


        public static Color Royalfuchsia
        {
            get { return new Color(202, 44, 146, 255);}
        }


        public static Color Royalpurple
        {
            get { return new Color(120, 81, 169, 255);}
        }


        public static Color Ruby
        {
            get { return new Color(224, 17, 95, 255);}
        }


        public static Color Ruddy
        {
            get { return new Color(255, 0, 40, 255);}
        }


        public static Color Ruddybrown
        {
            get { return new Color(187, 101, 40, 255);}
        }


        public static Color Ruddypink
        {
            get { return new Color(225, 142, 150, 255);}
        }


        public static Color Rufous
        {
            get { return new Color(168, 28, 7, 255);}
        }


        public static Color Russet
        {
            get { return new Color(128, 70, 27, 255);}
        }


        public static Color Rust
        {
            get { return new Color(183, 65, 14, 255);}
        }


        public static Color SacramentoStategreen
        {
            get { return new Color(0, 86, 63, 255);}
        }


        /// <summary>
        /// 139, 69 and 19 convert to 8B, 45 and 13.
        /// </summary>
        public static Color Saddlebrown
        {
            get { return new Color(139, 69, 19, 255);}
        }


        public static Color Safetyorange
        {
            get { return new Color(255, 103, 0, 255);}
        }


        public static Color Saffron
        {
            get { return new Color(244, 196, 48, 255);}
        }


        public static Color Salmon
        {
            get { return new Color(255, 140, 105, 255);}
        }


        public static Color Salmonpink
        {
            get { return new Color(255, 145, 164, 255);}
        }


        public static Color Sandstorm
        {
            get { return new Color(236, 213, 64, 255);}
        }


        public static Color Sandybrown
        {
            get { return new Color(244, 164, 96, 255);}
        }


        public static Color Sangria
        {
            get { return new Color(146, 0, 10, 255);}
        }


        public static Color Sapgreen
        {
            get { return new Color(80, 125, 42, 255);}
        }


        public static Color Sapphire
        {
            get { return new Color(8, 37, 103, 255);}
        }


        public static Color Satinsheengold
        {
            get { return new Color(203, 161, 53, 255);}
        }


        public static Color Scarlet
        {
            get { return new Color(255, 36, 0, 255);}
        }


        public static Color Schoolbusyellow
        {
            get { return new Color(255, 216, 0, 255);}
        }


        public static Color ScreaminGreen
        {
            get { return new Color(118, 255, 122, 255);}
        }


        public static Color Seagreen
        {
            get { return new Color(46, 139, 87, 255);}
        }


        public static Color Sealbrown
        {
            get { return new Color(50, 20, 20, 255);}
        }


        public static Color Seashell
        {
            get { return new Color(255, 245, 238, 255);}
        }


        public static Color Selectiveyellow
        {
            get { return new Color(255, 186, 0, 255);}
        }


        public static Color Sepia
        {
            get { return new Color(112, 66, 20, 255);}
        }


        public static Color Shadow
        {
            get { return new Color(138, 121, 93, 255);}
        }


        public static Color Shamrockgreen
        {
            get { return new Color(0, 158, 96, 255);}
        }


        public static Color Shockingpink
        {
            get { return new Color(252, 15, 192, 255);}
        }


        public static Color Sienna
        {
            get { return new Color(136, 45, 23, 255);}
        }


        /// <summary>
        /// 192 in each of the first three slots, hex C0.
        /// </summary>
        public static Color Silver
        {
            get { return new Color(192, 192, 192, 255);}
        }


        public static Color Sinopia
        {
            get { return new Color(203, 65, 11, 255);}
        }


        public static Color Skobeloff
        {
            get { return new Color(0, 116, 116, 255);}
        }


        public static Color Skyblue
        {
            get { return new Color(135, 206, 235, 255);}
        }


        public static Color Skymagenta
        {
            get { return new Color(207, 113, 175, 255);}
        }


        /// <summary>
        /// 106, 90 and 205 convert to 6A, 5A and CD.
        /// </summary>
        public static Color Slateblue
        {
            get { return new Color(106, 90, 205, 255);}
        }


        public static Color Slategray
        {
            get { return new Color(112, 128, 144, 255);}
        }


        public static Color Smokeytopaz
        {
            get { return new Color(147, 61, 65, 255);}
        }


        /// <summary>
        /// 16, 12 and 8 convert to 10, 0C and 08. Each argument is 4 below the one before it.
        /// </summary>
        public static Color Smokyblack
        {
            get { return new Color(16, 12, 8, 255);}
        }


        /// <summary>
        /// 255, 250, 250 shares its first two arguments with Floralwhite (255, 250, 240) and
        /// Lemonchiffon (255, 250, 205).
        /// </summary>
        public static Color Snow
        {
            get { return new Color(255, 250, 250, 255);}
        }


        public static Color SpiroDiscoBall
        {
            get { return new Color(15, 192, 252, 255);}
        }


        /// <summary>
        /// 254, 253, 255 is within 2 of White in every leading slot but not equal to it.
        /// </summary>
        public static Color Splashedwhite
        {
            get { return new Color(254, 253, 255, 255);}
        }


        public static Color Springbud
        {
            get { return new Color(167, 252, 0, 255);}
        }


        /// <summary>
        /// 70, 130 and 180 convert to 46, 82 and B4.
        /// </summary>
        public static Color Steelblue
        {
            get { return new Color(70, 130, 180, 255);}
        }


        public static Color StPatricksblue
        {
            get { return new Color(35, 41, 122, 255);}
        }


        public static Color Straw
        {
            get { return new Color(228, 217, 111, 255);}
        }


        public static Color Sunglow
        {
            get { return new Color(255, 204, 51, 255);}
        }


        public static Color Tan
        {
            get { return new Color(210, 180, 140, 255);}
        }


        public static Color Tangelo
        {
            get { return new Color(249, 77, 0, 255);}
        }


        public static Color Tangerine
        {
            get { return new Color(242, 133, 0, 255);}
        }


        public static Color Tangerineyellow
        {
            get { return new Color(255, 204, 0, 255);}
        }


        public static Color Taupegray
        {
            get { return new Color(139, 133, 137, 255);}
        }


        public static Color Teagreen
        {
            get { return new Color(208, 240, 192, 255);}
        }


        /// <summary>
        /// 0, 128 and 128 convert to 00, 80 and 80. Skobeloff (0, 116, 116) and Darkcyan (0, 139,
        /// 139) share the equal second-and-third shape.
        /// </summary>
        public static Color Teal
        {
            get { return new Color(0, 128, 128, 255);}
        }


        public static Color Tealblue
        {
            get { return new Color(54, 117, 136, 255);}
        }


        public static Color Tealgreen
        {
            get { return new Color(0, 109, 91, 255);}
        }


        /// <summary>
        /// The identifier contains an accented letter, which C# accepts in names. Callers must
        /// spell it with the accent, since the unaccented form would be a different, undeclared
        /// name. The value is 205, 87, 0.
        /// </summary>
        public static Color Tenné
        {
            get { return new Color(205, 87, 0, 255);}
        }


        public static Color Terracotta
        {
            get { return new Color(226, 114, 91, 255);}
        }


        public static Color Thistle
        {
            get { return new Color(216, 191, 216, 255);}
        }


        public static Color Thulianpink
        {
            get { return new Color(222, 111, 161, 255);}
        }


        public static Color TickleMePink
        {
            get { return new Color(252, 137, 172, 255);}
        }


        public static Color TiffanyBlue
        {
            get { return new Color(10, 186, 181, 255);}
        }


        public static Color Tigerseye
        {
            get { return new Color(224, 141, 60, 255);}
        }


        public static Color Timberwolf
        {
            get { return new Color(219, 215, 210, 255);}
        }


        public static Color Titaniumyellow
        {
            get { return new Color(238, 230, 0, 255);}
        }


        /// <summary>
        /// 255, 99 and 71 convert to FF, 63 and 47.
        /// </summary>
        public static Color Tomato
        {
            get { return new Color(255, 99, 71, 255);}
        }


        public static Color Toolbox
        {
            get { return new Color(116, 108, 192, 255);}
        }


        public static Color Topaz
        {
            get { return new Color(255, 200, 124, 255);}
        }


        public static Color Tractorred
        {
            get { return new Color(253, 14, 53, 255);}
        }


        public static Color Tropicalrainforest
        {
            get { return new Color(0, 117, 94, 255);}
        }


        public static Color TrueBlue
        {
            get { return new Color(0, 115, 207, 255);}
        }


        public static Color TuftsBlue
        {
            get { return new Color(65, 125, 193, 255);}
        }


        public static Color Tumbleweed
        {
            get { return new Color(222, 170, 136, 255);}
        }


        public static Color Turkishrose
        {
            get { return new Color(181, 114, 129, 255);}
        }


        public static Color Turquoise
        {
            get { return new Color(48, 213, 200, 255);}
        }


        /// <summary>
        /// 0, 255, 239 is Aqua's 0, 255, 255 with 16 less in the third slot.
        /// </summary>
        public static Color Turquoiseblue
        {
            get { return new Color(0, 255, 239, 255);}
        }


        public static Color Turquoisegreen
        {
            get { return new Color(160, 214, 180, 255);}
        }


        public static Color Tuscanred
        {
            get { return new Color(102, 66, 77, 255);}
        }


        public static Color Twilightlavender
        {
            get { return new Color(138, 73, 107, 255);}
        }


        public static Color Tyrianpurple
        {
            get { return new Color(102, 2, 60, 255);}
        }


        public static Color UAblue
        {
            get { return new Color(0, 51, 170, 255);}
        }


        public static Color UAred
        {
            get { return new Color(217, 0, 76, 255);}
        }


        public static Color Ube
        {
            get { return new Color(136, 120, 195, 255);}
        }


        public static Color UCLABlue
        {
            get { return new Color(83, 104, 149, 255);}
        }


        public static Color UCLAGold
        {
            get { return new Color(255, 179, 0, 255);}
        }


        public static Color UFOGreen
        {
            get { return new Color(60, 208, 112, 255);}
        }


        public static Color Ultramarine
        {
            get { return new Color(18, 10, 143, 255);}
        }


        public static Color Ultramarineblue
        {
            get { return new Color(65, 102, 245, 255);}
        }


        /// <summary>
        /// 255, 111, 255. Fuchsiapink (255, 119, 255) differs only by 8 in the middle argument.
        /// </summary>
        public static Color Ultrapink
        {
            get { return new Color(255, 111, 255, 255);}
        }


        public static Color Umber
        {
            get { return new Color(99, 81, 71, 255);}
        }


        public static Color UnitedNationsblue
        {
            get { return new Color(91, 146, 229, 255);}
        }


        public static Color UniversityofCaliforniaGold
        {
            get { return new Color(183, 135, 39, 255);}
        }


        public static Color UnmellowYellow
        {
            get { return new Color(255, 255, 102, 255);}
        }


        public static Color UPMaroon
        {
            get { return new Color(123, 17, 19, 255);}
        }


        public static Color Upsdellred
        {
            get { return new Color(174, 32, 41, 255);}
        }


        public static Color Urobilin
        {
            get { return new Color(225, 173, 33, 255);}
        }


        public static Color UtahCrimson
        {
            get { return new Color(211, 0, 63, 255);}
        }


        public static Color Vegasgold
        {
            get { return new Color(197, 179, 88, 255);}
        }


        public static Color Venetianred
        {
            get { return new Color(200, 8, 21, 255);}
        }


        public static Color Verdigris
        {
            get { return new Color(67, 179, 174, 255);}
        }


        public static Color Veronica
        {
            get { return new Color(160, 32, 240, 255);}
        }


        /// <summary>
        /// 127, 0, 255 shares a zero middle and 255 last with Electricviolet (143), Vividviolet
        /// (159) and Electricpurple (191), which differ only in the first slot.
        /// </summary>
        public static Color Violet
        {
            get { return new Color(127, 0, 255, 255);}
        }


        public static Color Viridian
        {
            get { return new Color(64, 130, 109, 255);}
        }


        public static Color Vividauburn
        {
            get { return new Color(146, 39, 36, 255);}
        }


        public static Color Vividburgundy
        {
            get { return new Color(159, 29, 53, 255);}
        }


        public static Color Vividcerise
        {
            get { return new Color(218, 29, 129, 255);}
        }


        public static Color Vividtangerine
        {
            get { return new Color(255, 160, 137, 255);}
        }


        public static Color Vividviolet
        {
            get { return new Color(159, 0, 255, 255);}
        }


        /// <summary>
        /// 0, 66, 66 converts to 00, 42 and 42, two above Richblack in each of its last two leading
        /// slots.
        /// </summary>
        public static Color Warmblack
        {
            get { return new Color(0, 66, 66, 255);}
        }


        public static Color Wenge
        {
            get { return new Color(100, 84, 82, 255);}
        }


        /// <summary>
        /// 245, 222 and 179 convert to F5, DE and B3.
        /// </summary>
        public static Color Wheat
        {
            get { return new Color(245, 222, 179, 255);}
        }


        /// <summary>
        /// 255 in all four slots, the top of the range and the opposite of Black's zeros.
        /// </summary>
        public static Color White
        {
            get { return new Color(255, 255, 255, 255);}
        }


        public static Color Whitesmoke
        {
            get { return new Color(245, 245, 245, 255);}
        }


        public static Color Wildblueyonder
        {
            get { return new Color(162, 173, 208, 255);}
        }


        public static Color WildStrawberry
        {
            get { return new Color(255, 67, 164, 255);}
        }


        public static Color WildWatermelon
        {
            get { return new Color(252, 108, 133, 255);}
        }


        public static Color Wine
        {
            get { return new Color(114, 47, 55, 255);}
        }


        public static Color Wisteria
        {
            get { return new Color(201, 160, 220, 255);}
        }


        public static Color Xanadu
        {
            get { return new Color(115, 134, 120, 255);}
        }


        public static Color YaleBlue
        {
            get { return new Color(15, 77, 146, 255);}
        }


        /// <summary>
        /// 255, 255, 0. YellowOrange below is 255, 239, 2, with a small non-zero third argument.
        /// </summary>
        public static Color Yellow
        {
            get { return new Color(255, 255, 0, 255);}
        }


        public static Color Yellowgreen
        {
            get { return new Color(154, 205, 50, 255);}
        }


        public static Color YellowOrange
        {
            get { return new Color(255, 239, 2, 255);}
        }


        /// <summary>
        /// 0, 20 and 168 convert to 00, 14 and A8.
        /// </summary>
        public static Color Zaffre
        {
            get { return new Color(0, 20, 168, 255);}
        }


        /// <summary>
        /// 44, 22 and 8 convert to 2C, 16 and 08. The second argument is half the first, as in
        /// Brown's 150 and 75.
        /// </summary>
        public static Color Zinnwalditebrown
        {
            get { return new Color(44, 22, 8, 255);}
        }


    }
}
