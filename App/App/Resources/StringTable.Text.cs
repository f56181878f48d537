/*
 * Each static accessor here decodes a fixed slice of the shared EncodedBytes array into a string
 * and returns it. Every accessor passes a hard-coded start index and byte count to
 * TextEncoding.GetString, so each call decodes again and nothing is cached. The slices are not
 * disjoint. Many pairs start at the same index, end at the same index, or abut so that one begins
 * where another ends, which means the array's bytes and these numbers must be changed together. No
 * accessor calls another or depends on call order, and nothing here writes to the array or the
 * encoding.
 */
namespace App.Resources {
    using System.Text;
    internal sealed partial class StringTable {
        /// <summary>
        /// The second argument is a zero-based index into EncodedBytes and the third is a length in
        /// bytes, not characters, so Text001 reads indexes 23818 through 23827 (23818 + 10 - 1). If
        /// the start plus the count ran past the array's end, Encoding.GetString would throw
        /// ArgumentOutOfRangeException rather than return a shorter string.
        /// </summary>
        internal static string Text001() {
            return TextEncoding.GetString(EncodedBytes, 23818, 10);
        }

        /// <summary>
        /// Slices are not laid out in method order: Text002 reads 23670..23679, which sits before
        /// Text001's 23818, so a method's number says nothing about where its bytes are.
        /// </summary>
        internal static string Text002() {
            return TextEncoding.GetString(EncodedBytes, 23670, 10);
        }

        /// <summary>
        /// Text003 starts at 32648, exactly where Text186 (32616 + 32) ends, so the two ranges
        /// touch without overlapping, and moving either boundary shifts bytes between them.
        /// </summary>
        internal static string Text003() {
            return TextEncoding.GetString(EncodedBytes, 32648, 16);
        }

        internal static string Text004() {
            return TextEncoding.GetString(EncodedBytes, 32410, 8);
        }

        internal static string Text005() {
            return TextEncoding.GetString(EncodedBytes, 22832, 26);
        }

        internal static string Text006() {
            return TextEncoding.GetString(EncodedBytes, 22340, 16);
        }

        internal static string Text007() {
            return TextEncoding.GetString(EncodedBytes, 39952, 20);
        }

        /// <summary>
        /// Like every count in this class, 14 is even; the number of characters returned depends on
        /// TextEncoding, not on the count alone.
        /// </summary>
        internal static string Text008() {
            return TextEncoding.GetString(EncodedBytes, 21912, 14);
        }

        internal static string Text009() {
            return TextEncoding.GetString(EncodedBytes, 3444, 8);
        }

        internal static string Text010() {
            return TextEncoding.GetString(EncodedBytes, 21494, 18);
        }

        internal static string Text011() {
            return TextEncoding.GetString(EncodedBytes, 30302, 14);
        }

        internal static string Text012() {
            return TextEncoding.GetString(EncodedBytes, 2228, 18);
        }

        internal static string Text013() {
            return TextEncoding.GetString(EncodedBytes, 17964, 14);
        }

        /// <summary>
        /// Text014 reads 29856..29859 and Text033 begins at 29860, so these two four-byte slices
        /// sit back to back.
        /// </summary>
        internal static string Text014() {
            return TextEncoding.GetString(EncodedBytes, 29856, 4);
        }

        internal static string Text015() {
            return TextEncoding.GetString(EncodedBytes, 10348, 4);
        }

        internal static string Text016() {
            return TextEncoding.GetString(EncodedBytes, 6034, 4);
        }

        /// <summary>
        /// At 2 bytes, Text017, Text019 and Text020 read the smallest slices in the class.
        /// </summary>
        internal static string Text017() {
            return TextEncoding.GetString(EncodedBytes, 168, 2);
        }

        internal static string Text018() {
            return TextEncoding.GetString(EncodedBytes, 14248, 4);
        }

        internal static string Text019() {
            return TextEncoding.GetString(EncodedBytes, 116, 2);
        }

        internal static string Text020() {
            return TextEncoding.GetString(EncodedBytes, 174, 2);
        }

        /// <summary>
        /// Text021 (9558 + 4 = 9562) ends at the same index as Text042 (9552 + 10 = 9562), so its
        /// bytes are the last four of Text042's range, and editing them changes both results.
        /// </summary>
        internal static string Text021() {
            return TextEncoding.GetString(EncodedBytes, 9558, 4);
        }

        /// <summary>
        /// Three slices chain here: Text165 covers 24442..24459, Text022 takes 24460..24473, and
        /// Text180 starts at 24474, so resizing the middle one overlaps or gaps its neighbours.
        /// </summary>
        internal static string Text022() {
            return TextEncoding.GetString(EncodedBytes, 24460, 14);
        }

        internal static string Text023() {
            return TextEncoding.GetString(EncodedBytes, 36838, 18);
        }

        internal static string Text024() {
            return TextEncoding.GetString(EncodedBytes, 23920, 16);
        }

        internal static string Text025() {
            return TextEncoding.GetString(EncodedBytes, 36148, 20);
        }

        internal static string Text026() {
            return TextEncoding.GetString(EncodedBytes, 35896, 18);
        }

        internal static string Text027() {
            return TextEncoding.GetString(EncodedBytes, 11580, 16);
        }

        internal static string Text028() {
            return TextEncoding.GetString(EncodedBytes, 35398, 14);
        }

        internal static string Text029() {
            return TextEncoding.GetString(EncodedBytes, 26170, 16);
        }

        internal static string Text030() {
            return TextEncoding.GetString(EncodedBytes, 30156, 10);
        }

        internal static string Text031() {
            return TextEncoding.GetString(EncodedBytes, 30786, 34);
        }

        internal static string Text032() {
            return TextEncoding.GetString(EncodedBytes, 30874, 8);
        }

        internal static string Text033() {
            return TextEncoding.GetString(EncodedBytes, 29860, 4);
        }

        /// <summary>
        /// Text034 ends at 18414 (18402 + 12), where Text037 begins.
        /// </summary>
        internal static string Text034() {
            return TextEncoding.GetString(EncodedBytes, 18402, 12);
        }

        internal static string Text035() {
            return TextEncoding.GetString(EncodedBytes, 16406, 12);
        }

        internal static string Text036() {
            return TextEncoding.GetString(EncodedBytes, 32788, 10);
        }

        internal static string Text037() {
            return TextEncoding.GetString(EncodedBytes, 18414, 8);
        }

        internal static string Text038() {
            return TextEncoding.GetString(EncodedBytes, 9228, 8);
        }

        internal static string Text039() {
            return TextEncoding.GetString(EncodedBytes, 31402, 8);
        }

        internal static string Text040() {
            return TextEncoding.GetString(EncodedBytes, 1432, 12);
        }

        internal static string Text041() {
            return TextEncoding.GetString(EncodedBytes, 2604, 10);
        }

        /// <summary>
        /// Text042's range 9552..9561 contains Text021's 9558..9561. When a slice starts inside
        /// another, the start index must fall on a character boundary if TextEncoding uses more
        /// than one byte per character, or the first characters decode wrongly.
        /// </summary>
        internal static string Text042() {
            return TextEncoding.GetString(EncodedBytes, 9552, 10);
        }

        internal static string Text043() {
            return TextEncoding.GetString(EncodedBytes, 18650, 10);
        }

        internal static string Text044() {
            return TextEncoding.GetString(EncodedBytes, 3486, 14);
        }

        internal static string Text045() {
            return TextEncoding.GetString(EncodedBytes, 23970, 8);
        }

        /// <summary>
        /// Text001 (23818..23827), Text046 (23828..23841) and Text132 (from 23842) follow one
        /// another with no gap.
        /// </summary>
        internal static string Text046() {
            return TextEncoding.GetString(EncodedBytes, 23828, 14);
        }

        internal static string Text047() {
            return TextEncoding.GetString(EncodedBytes, 40178, 26);
        }

        internal static string Text048() {
            return TextEncoding.GetString(EncodedBytes, 14682, 22);
        }

        internal static string Text049() {
            return TextEncoding.GetString(EncodedBytes, 12004, 12);
        }

        /// <summary>
        /// Text050 (9280 + 18 = 9298) lies inside Text055 (9262 + 36 = 9298) as its last 18 bytes.
        /// </summary>
        internal static string Text050() {
            return TextEncoding.GetString(EncodedBytes, 9280, 18);
        }

        /// <summary>
        /// Text051 and Text053 share the start 11258, so Text051's 46 bytes are the first 46 of
        /// Text053's 64. Text054 (11278 + 26 = 11304) ends where Text051 ends (11258 + 46 = 11304),
        /// so it is the tail of Text051's range.
        /// </summary>
        internal static string Text051() {
            return TextEncoding.GetString(EncodedBytes, 11258, 46);
        }

        internal static string Text052() {
            return TextEncoding.GetString(EncodedBytes, 38070, 64);
        }

        /// <summary>
        /// Text053 covers 11258..11321. Any byte in the band 11278..11303 belongs to Text051,
        /// Text053 and Text054 at once, so changing it changes all three strings.
        /// </summary>
        internal static string Text053() {
            return TextEncoding.GetString(EncodedBytes, 11258, 64);
        }

        internal static string Text054() {
            return TextEncoding.GetString(EncodedBytes, 11278, 26);
        }

        /// <summary>
        /// Text055 ends at 9298, the index where Text201 begins, and its last 18 bytes are
        /// Text050's range.
        /// </summary>
        internal static string Text055() {
            return TextEncoding.GetString(EncodedBytes, 9262, 36);
        }

        internal static string Text056() {
            return TextEncoding.GetString(EncodedBytes, 24162, 26);
        }

        internal static string Text057() {
            return TextEncoding.GetString(EncodedBytes, 7974, 26);
        }

        internal static string Text058() {
            return TextEncoding.GetString(EncodedBytes, 23072, 28);
        }

        internal static string Text059() {
            return TextEncoding.GetString(EncodedBytes, 6854, 26);
        }

        internal static string Text060() {
            return TextEncoding.GetString(EncodedBytes, 33876, 16);
        }

        internal static string Text061() {
            return TextEncoding.GetString(EncodedBytes, 5514, 16);
        }

        internal static string Text062() {
            return TextEncoding.GetString(EncodedBytes, 33388, 16);
        }

        internal static string Text063() {
            return TextEncoding.GetString(EncodedBytes, 4618, 20);
        }

        internal static string Text064() {
            return TextEncoding.GetString(EncodedBytes, 32560, 26);
        }

        internal static string Text065() {
            return TextEncoding.GetString(EncodedBytes, 20208, 18);
        }

        internal static string Text066() {
            return TextEncoding.GetString(EncodedBytes, 3368, 34);
        }

        internal static string Text067() {
            return TextEncoding.GetString(EncodedBytes, 31484, 18);
        }

        internal static string Text068() {
            return TextEncoding.GetString(EncodedBytes, 1946, 28);
        }

        internal static string Text069() {
            return TextEncoding.GetString(EncodedBytes, 30372, 28);
        }

        /// <summary>
        /// Text070 starts at 786, the shared end of Text133 (746 + 40) and Text134 (752 + 34).
        /// </summary>
        internal static string Text070() {
            return TextEncoding.GetString(EncodedBytes, 786, 54);
        }

        internal static string Text071() {
            return TextEncoding.GetString(EncodedBytes, 29004, 42);
        }

        internal static string Text072() {
            return TextEncoding.GetString(EncodedBytes, 39458, 70);
        }

        internal static string Text073() {
            return TextEncoding.GetString(EncodedBytes, 27150, 34);
        }

        internal static string Text074() {
            return TextEncoding.GetString(EncodedBytes, 37662, 34);
        }

        internal static string Text075() {
            return TextEncoding.GetString(EncodedBytes, 26102, 34);
        }

        internal static string Text076() {
            return TextEncoding.GetString(EncodedBytes, 37760, 34);
        }

        internal static string Text077() {
            return TextEncoding.GetString(EncodedBytes, 25020, 34);
        }

        internal static string Text078() {
            return TextEncoding.GetString(EncodedBytes, 35664, 42);
        }

        internal static string Text079() {
            return TextEncoding.GetString(EncodedBytes, 35498, 44);
        }

        internal static string Text080() {
            return TextEncoding.GetString(EncodedBytes, 8406, 56);
        }

        internal static string Text081() {
            return TextEncoding.GetString(EncodedBytes, 33938, 52);
        }

        internal static string Text082() {
            return TextEncoding.GetString(EncodedBytes, 33106, 68);
        }

        internal static string Text083() {
            return TextEncoding.GetString(EncodedBytes, 19418, 52);
        }

        internal static string Text084() {
            return TextEncoding.GetString(EncodedBytes, 31300, 54);
        }

        internal static string Text085() {
            return TextEncoding.GetString(EncodedBytes, 30206, 68);
        }

        internal static string Text086() {
            return TextEncoding.GetString(EncodedBytes, 29090, 54);
        }

        internal static string Text087() {
            return TextEncoding.GetString(EncodedBytes, 28266, 56);
        }

        internal static string Text088() {
            return TextEncoding.GetString(EncodedBytes, 27430, 62);
        }

        internal static string Text089() {
            return TextEncoding.GetString(EncodedBytes, 26404, 74);
        }

        internal static string Text090() {
            return TextEncoding.GetString(EncodedBytes, 25240, 72);
        }

        internal static string Text091() {
            return TextEncoding.GetString(EncodedBytes, 96, 10);
        }

        internal static string Text092() {
            return TextEncoding.GetString(EncodedBytes, 11792, 30);
        }

        /// <summary>
        /// Text093 starts at 11184, where Text128 (11148 + 36) ends, and shares that start with
        /// Text097. Text097's 22 bytes are therefore the first 22 of Text093's 24.
        /// </summary>
        internal static string Text093() {
            return TextEncoding.GetString(EncodedBytes, 11184, 24);
        }

        internal static string Text094() {
            return TextEncoding.GetString(EncodedBytes, 37576, 34);
        }

        internal static string Text095() {
            return TextEncoding.GetString(EncodedBytes, 15880, 24);
        }

        internal static string Text096() {
            return TextEncoding.GetString(EncodedBytes, 8888, 28);
        }

        /// <summary>
        /// Text097 decodes the same start as Text093 with two fewer bytes.
        /// </summary>
        internal static string Text097() {
            return TextEncoding.GetString(EncodedBytes, 11184, 22);
        }

        internal static string Text098() {
            return TextEncoding.GetString(EncodedBytes, 30340, 32);
        }

        internal static string Text099() {
            return TextEncoding.GetString(EncodedBytes, 13098, 28);
        }

        internal static string Text100() {
            return TextEncoding.GetString(EncodedBytes, 7712, 2);
        }

        internal static string Text101() {
            return TextEncoding.GetString(EncodedBytes, 31042, 24);
        }

        internal static string Text102() {
            return TextEncoding.GetString(EncodedBytes, 3638, 28);
        }

        internal static string Text103() {
            return TextEncoding.GetString(EncodedBytes, 22642, 52);
        }

        internal static string Text104() {
            return TextEncoding.GetString(EncodedBytes, 7526, 20);
        }

        internal static string Text105() {
            return TextEncoding.GetString(EncodedBytes, 6562, 20);
        }

        internal static string Text106() {
            return TextEncoding.GetString(EncodedBytes, 18508, 34);
        }

        internal static string Text107() {
            return TextEncoding.GetString(EncodedBytes, 15538, 6);
        }

        /// <summary>
        /// Text108 and Text109 both start at 22256. Text109 stops 8 bytes earlier (18 against 26),
        /// so it reads a prefix of Text108's range.
        /// </summary>
        internal static string Text108() {
            return TextEncoding.GetString(EncodedBytes, 22256, 26);
        }

        internal static string Text109() {
            return TextEncoding.GetString(EncodedBytes, 22256, 18);
        }

        internal static string Text110() {
            return TextEncoding.GetString(EncodedBytes, 21662, 26);
        }

        internal static string Text111() {
            return TextEncoding.GetString(EncodedBytes, 8588, 32);
        }

        internal static string Text112() {
            return TextEncoding.GetString(EncodedBytes, 12660, 72);
        }

        internal static string Text113() {
            return TextEncoding.GetString(EncodedBytes, 11080, 38);
        }

        internal static string Text114() {
            return TextEncoding.GetString(EncodedBytes, 32746, 42);
        }

        internal static string Text115() {
            return TextEncoding.GetString(EncodedBytes, 29170, 18);
        }

        internal static string Text116() {
            return TextEncoding.GetString(EncodedBytes, 25716, 18);
        }

        internal static string Text117() {
            return TextEncoding.GetString(EncodedBytes, 35838, 32);
        }

        internal static string Text118() {
            return TextEncoding.GetString(EncodedBytes, 18076, 14);
        }

        internal static string Text119() {
            return TextEncoding.GetString(EncodedBytes, 25084, 38);
        }

        internal static string Text120() {
            return TextEncoding.GetString(EncodedBytes, 3984, 36);
        }

        internal static string Text121() {
            return TextEncoding.GetString(EncodedBytes, 20354, 28);
        }

        internal static string Text122() {
            return TextEncoding.GetString(EncodedBytes, 19566, 34);
        }

        internal static string Text123() {
            return TextEncoding.GetString(EncodedBytes, 36968, 30);
        }

        /// <summary>
        /// Text124 (13036 + 28 = 13064) and Text125 (13042 + 22 = 13064) end at the same index, and
        /// Text125 starts 6 bytes later. The same pattern, a pair with a shared end and starts 6
        /// bytes apart, recurs in Text130/131, 133/134, 143/144, 147/148, 149/150, 151/152,
        /// 153/154, 155/156, 157/158 and 159/160.
        /// </summary>
        internal static string Text124() {
            return TextEncoding.GetString(EncodedBytes, 13036, 28);
        }

        internal static string Text125() {
            return TextEncoding.GetString(EncodedBytes, 13042, 22);
        }

        internal static string Text126() {
            return TextEncoding.GetString(EncodedBytes, 5570, 40);
        }

        internal static string Text127() {
            return TextEncoding.GetString(EncodedBytes, 4688, 34);
        }

        internal static string Text128() {
            return TextEncoding.GetString(EncodedBytes, 11148, 36);
        }

        internal static string Text129() {
            return TextEncoding.GetString(EncodedBytes, 3306, 30);
        }

        /// <summary>
        /// Text130 covers 9976..10003 and Text131 covers 9982..10003; a change to either count
        /// without the other breaks the shared end.
        /// </summary>
        internal static string Text130() {
            return TextEncoding.GetString(EncodedBytes, 9976, 28);
        }

        internal static string Text131() {
            return TextEncoding.GetString(EncodedBytes, 9982, 22);
        }

        internal static string Text132() {
            return TextEncoding.GetString(EncodedBytes, 23842, 24);
        }

        /// <summary>
        /// Text133 reads 746..785, and Text134 (752..785) is its last 34 bytes.
        /// </summary>
        internal static string Text133() {
            return TextEncoding.GetString(EncodedBytes, 746, 40);
        }

        internal static string Text134() {
            return TextEncoding.GetString(EncodedBytes, 752, 34);
        }

        internal static string Text135() {
            return TextEncoding.GetString(EncodedBytes, 21990, 36);
        }

        internal static string Text136() {
            return TextEncoding.GetString(EncodedBytes, 11010, 30);
        }

        internal static string Text137() {
            return TextEncoding.GetString(EncodedBytes, 17094, 34);
        }

        internal static string Text138() {
            return TextEncoding.GetString(EncodedBytes, 38022, 22);
        }

        internal static string Text139() {
            return TextEncoding.GetString(EncodedBytes, 9136, 28);
        }

        internal static string Text140() {
            return TextEncoding.GetString(EncodedBytes, 7268, 22);
        }

        internal static string Text141() {
            return TextEncoding.GetString(EncodedBytes, 18104, 40);
        }

        internal static string Text142() {
            return TextEncoding.GetString(EncodedBytes, 7290, 34);
        }

        /// <summary>
        /// Text143 reads 846..881, and Text144 starts 6 bytes later at 852 and ends at the same
        /// index.
        /// </summary>
        internal static string Text143() {
            return TextEncoding.GetString(EncodedBytes, 846, 36);
        }

        internal static string Text144() {
            return TextEncoding.GetString(EncodedBytes, 852, 30);
        }

        internal static string Text145() {
            return TextEncoding.GetString(EncodedBytes, 8006, 22);
        }

        internal static string Text146() {
            return TextEncoding.GetString(EncodedBytes, 4102, 16);
        }

        internal static string Text147() {
            return TextEncoding.GetString(EncodedBytes, 3826, 34);
        }

        internal static string Text148() {
            return TextEncoding.GetString(EncodedBytes, 3832, 28);
        }

        internal static string Text149() {
            return TextEncoding.GetString(EncodedBytes, 2496, 30);
        }

        internal static string Text150() {
            return TextEncoding.GetString(EncodedBytes, 2502, 24);
        }

        internal static string Text151() {
            return TextEncoding.GetString(EncodedBytes, 1042, 30);
        }

        internal static string Text152() {
            return TextEncoding.GetString(EncodedBytes, 1048, 24);
        }

        /// <summary>
        /// Text153 (19730 + 50) and Text154 (19736 + 44) both stop at 19780, following the six-byte
        /// offset pattern.
        /// </summary>
        internal static string Text153() {
            return TextEncoding.GetString(EncodedBytes, 19730, 50);
        }

        internal static string Text154() {
            return TextEncoding.GetString(EncodedBytes, 19736, 44);
        }

        /// <summary>
        /// Text155 (20074 + 50) and Text156 (20080 + 44) both end at 20124.
        /// </summary>
        internal static string Text155() {
            return TextEncoding.GetString(EncodedBytes, 20074, 50);
        }

        internal static string Text156() {
            return TextEncoding.GetString(EncodedBytes, 20080, 44);
        }

        internal static string Text157() {
            return TextEncoding.GetString(EncodedBytes, 8702, 28);
        }

        internal static string Text158() {
            return TextEncoding.GetString(EncodedBytes, 8708, 22);
        }

        /// <summary>
        /// Text159 (5086 + 40) and Text160 (5092 + 34) both end at 5126.
        /// </summary>
        internal static string Text159() {
            return TextEncoding.GetString(EncodedBytes, 5086, 40);
        }

        internal static string Text160() {
            return TextEncoding.GetString(EncodedBytes, 5092, 34);
        }

        /// <summary>
        /// Text161 ends at 35498 (35462 + 36), where Text079 begins.
        /// </summary>
        internal static string Text161() {
            return TextEncoding.GetString(EncodedBytes, 35462, 36);
        }

        internal static string Text162() {
            return TextEncoding.GetString(EncodedBytes, 34990, 30);
        }

        internal static string Text163() {
            return TextEncoding.GetString(EncodedBytes, 25152, 24);
        }

        internal static string Text164() {
            return TextEncoding.GetString(EncodedBytes, 13876, 18);
        }

        internal static string Text165() {
            return TextEncoding.GetString(EncodedBytes, 24442, 18);
        }

        internal static string Text166() {
            return TextEncoding.GetString(EncodedBytes, 13270, 18);
        }

        internal static string Text167() {
            return TextEncoding.GetString(EncodedBytes, 39786, 20);
        }

        internal static string Text168() {
            return TextEncoding.GetString(EncodedBytes, 33246, 16);
        }

        internal static string Text169() {
            return TextEncoding.GetString(EncodedBytes, 11710, 24);
        }

        /// <summary>
        /// Text170 and Text171 share the end 32240 (32214 + 26 and 32206 + 34). Here the
        /// lower-numbered method starts later, by 8 bytes rather than 6, so its range is the tail
        /// of Text171's.
        /// </summary>
        internal static string Text170() {
            return TextEncoding.GetString(EncodedBytes, 32214, 26);
        }

        internal static string Text171() {
            return TextEncoding.GetString(EncodedBytes, 32206, 34);
        }

        internal static string Text172() {
            return TextEncoding.GetString(EncodedBytes, 21786, 30);
        }

        internal static string Text173() {
            return TextEncoding.GetString(EncodedBytes, 31066, 24);
        }

        /// <summary>
        /// Text174 starts at 27492, the end of Text088 (27430 + 62).
        /// </summary>
        internal static string Text174() {
            return TextEncoding.GetString(EncodedBytes, 27492, 18);
        }

        /// <summary>
        /// Text085 (30206..30273), Text175 (30274..30301) and Text011 (30302..30315) form an
        /// unbroken run of bytes.
        /// </summary>
        internal static string Text175() {
            return TextEncoding.GetString(EncodedBytes, 30274, 28);
        }

        internal static string Text176() {
            return TextEncoding.GetString(EncodedBytes, 7362, 28);
        }

        internal static string Text177() {
            return TextEncoding.GetString(EncodedBytes, 12024, 4);
        }

        internal static string Text178() {
            return TextEncoding.GetString(EncodedBytes, 26478, 34);
        }

        internal static string Text179() {
            return TextEncoding.GetString(EncodedBytes, 14730, 8);
        }

        internal static string Text180() {
            return TextEncoding.GetString(EncodedBytes, 24474, 18);
        }

        /// <summary>
        /// Text181 starts at 14252, right after Text018's four bytes (14248..14251).
        /// </summary>
        internal static string Text181() {
            return TextEncoding.GetString(EncodedBytes, 14252, 28);
        }

        internal static string Text182() {
            return TextEncoding.GetString(EncodedBytes, 1294, 4);
        }

        internal static string Text183() {
            return TextEncoding.GetString(EncodedBytes, 23706, 34);
        }

        internal static string Text184() {
            return TextEncoding.GetString(EncodedBytes, 12790, 50);
        }

        internal static string Text185() {
            return TextEncoding.GetString(EncodedBytes, 11550, 30);
        }

        internal static string Text186() {
            return TextEncoding.GetString(EncodedBytes, 32616, 32);
        }

        internal static string Text187() {
            return TextEncoding.GetString(EncodedBytes, 32278, 16);
        }

        internal static string Text188() {
            return TextEncoding.GetString(EncodedBytes, 3776, 26);
        }

        internal static string Text189() {
            return TextEncoding.GetString(EncodedBytes, 8242, 28);
        }

        internal static string Text190() {
            return TextEncoding.GetString(EncodedBytes, 27298, 58);
        }

        /// <summary>
        /// At 92 bytes, Text191 reads the longest slice in the class: indexes 20496 through 20587.
        /// </summary>
        internal static string Text191() {
            return TextEncoding.GetString(EncodedBytes, 20496, 92);
        }

        /// <summary>
        /// Text192 begins at 33262, immediately after Text168 (33246 + 16).
        /// </summary>
        internal static string Text192() {
            return TextEncoding.GetString(EncodedBytes, 33262, 88);
        }

        internal static string Text193() {
            return TextEncoding.GetString(EncodedBytes, 34466, 86);
        }

        internal static string Text194() {
            return TextEncoding.GetString(EncodedBytes, 22858, 28);
        }

        internal static string Text195() {
            return TextEncoding.GetString(EncodedBytes, 13548, 30);
        }

        internal static string Text196() {
            return TextEncoding.GetString(EncodedBytes, 34568, 20);
        }

        internal static string Text197() {
            return TextEncoding.GetString(EncodedBytes, 25532, 44);
        }

        internal static string Text198() {
            return TextEncoding.GetString(EncodedBytes, 12208, 36);
        }

        internal static string Text199() {
            return TextEncoding.GetString(EncodedBytes, 10874, 38);
        }

        internal static string Text200() {
            return TextEncoding.GetString(EncodedBytes, 39550, 32);
        }

        internal static string Text201() {
            return TextEncoding.GetString(EncodedBytes, 9298, 20);
        }

        internal static string Text202() {
            return TextEncoding.GetString(EncodedBytes, 38532, 12);
        }

        internal static string Text203() {
            return TextEncoding.GetString(EncodedBytes, 38370, 16);
        }

        internal static string Text204() {
            return TextEncoding.GetString(EncodedBytes, 6770, 20);
        }

        internal static string Text205() {
            return TextEncoding.GetString(EncodedBytes, 7904, 22);
        }

        internal static string Text206() {
            return TextEncoding.GetString(EncodedBytes, 6198, 8);
        }

        internal static string Text207() {
            return TextEncoding.GetString(EncodedBytes, 6846, 8);
        }

        /// <summary>
        /// Text208 starts at 29144, the end of Text086 (29090 + 54).
        /// </summary>
        internal static string Text208() {
            return TextEncoding.GetString(EncodedBytes, 29144, 8);
        }

        /// <summary>
        /// Text209 reads 16178..16219; the same offset-plus-count bound applies as for every
        /// accessor, so a shorter EncodedBytes makes this throw instead of truncating.
        /// </summary>
        internal static string Text209() {
            return TextEncoding.GetString(EncodedBytes, 16178, 42);
        }

        /// <summary>
        /// Text210 reads 15470..15537 and ends where Text107 (15538 + 6) starts, so lengthening it
        /// by any amount would pull Text107's bytes into its result.
        /// </summary>
        internal static string Text210() {
            return TextEncoding.GetString(EncodedBytes, 15470, 68);
        }
    }
}
