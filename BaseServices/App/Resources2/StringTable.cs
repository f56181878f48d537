/*
 * Hands out fixed pieces of text held in one byte array: each internal static accessor passes
 * EncodedBytes, a start offset and a byte count to TextEncoding.GetString and returns the string
 * that comes back. TextEncoding is Encoding.Unicode, little-endian UTF-16, so an accessor yields
 * half as many code units as its count, and every start and count in the file is even. Accessors
 * take no arguments, call no other accessor and write no state, so they can run in any order and
 * any number of times. Names come in families: DecodeTextNNN, DecodeAtXLengthY, DecodeSegmentX_Y,
 * and four named slices at the top of the block. A slice of one family may overlap or adjoin a
 * slice of another.
 */
namespace App.Resources2 {
    internal sealed partial class StringTable {
        /// <summary>
        /// Every accessor here does the same thing. It decodes one fixed slice of EncodedBytes
        /// through TextEncoding, given as a start offset and a byte count. Nothing in this file
        /// caches a result, so each call decodes its slice again. An accessor's number says nothing
        /// about where its slice lies. Slices are scattered across the block, and several overlap
        /// or share a start. The offset and count are the only link between an accessor and its
        /// text. The offsets are plain numbers, so changing the length of one piece of text shifts
        /// none of the others.
        /// </summary>
        internal static string DecodeText001() {
            // Reads bytes 22812 through 22917. A 106-byte count gives 53 UTF-16 code units, since
            // Encoding.Unicode spends two bytes on each.
            return TextEncoding.GetString(EncodedBytes, 22812, 106);
        }
        internal static string DecodeText002() {
            // Ends at 20603. DecodeText105 begins six bytes later at 20610, and DecodeText173
            // begins at 20662, six bytes after DecodeText105 ends at 20655.
            return TextEncoding.GetString(EncodedBytes, 20530, 74);
        }
        internal static string DecodeText003() {
            return TextEncoding.GetString(EncodedBytes, 31418, 150);
        }
        internal static string DecodeText004() {
            return TextEncoding.GetString(EncodedBytes, 20022, 182);
        }
        internal static string DecodeText005() {
            // Fourteen bytes, 26080 through 26093, decode to 7 code units. DecodeSegment26024_14
            // reads another 14-byte run that ends at 26037, 42 bytes below this one.
            return TextEncoding.GetString(EncodedBytes, 26080, 14);
        }
        internal static string DecodeText006() {
            // Ends at 69913, directly before 69914, the shared start of DecodeText298 and
            // DecodeText304.
            return TextEncoding.GetString(EncodedBytes, 69892, 22);
        }
        internal static string DecodeText007() {
            // Spans 69450 through 69605. DecodeText063 starts 50 bytes after its last byte, at
            // 69656.
            return TextEncoding.GetString(EncodedBytes, 69450, 156);
        }
        internal static string DecodeText008() {
            // Ends at 38755. Going up, DecodeText086 (38860 to 38881), DecodeText129 (38888 to
            // 38929) and DecodeAt38948Length18 (38948 to 38965) follow after gaps of 104, 6 and 18
            // bytes.
            return TextEncoding.GetString(EncodedBytes, 38654, 102);
        }
        internal static string DecodeText009() {
            return TextEncoding.GetString(EncodedBytes, 36888, 160);
        }
        internal static string DecodeText010() {
            // 28 bytes, 59564 through 59591. DecodeText169 begins ten bytes later at 59602.
            return TextEncoding.GetString(EncodedBytes, 59564, 28);
        }
        internal static string DecodeText011() {
            // A 12-byte slice is 6 code units. It ends at 33559, and the next starts above it are
            // DecodeText272 at 33614 and DecodeAt33700Length44 at 33700.
            return TextEncoding.GetString(EncodedBytes, 33548, 12);
        }
        /// <summary>
        /// Bytes 34570 through 34591 lie inside DecodeText042's range, 34552 through 34623.
        /// </summary>
        internal static string DecodeText012() {
            return TextEncoding.GetString(EncodedBytes, 34570, 22);
        }
        internal static string DecodeText013() {
            // Ends at 57091. DecodeText037 (57134, 14 bytes) and DecodeText412 (57156, 36 bytes)
            // sit just above, with the 8 bytes from 57148 to 57155 between those two.
            return TextEncoding.GetString(EncodedBytes, 57064, 28);
        }
        internal static string DecodeText014() {
            return TextEncoding.GetString(EncodedBytes, 83522, 18);
        }
        internal static string DecodeText015() {
            // Starts 40 bytes after DecodeText156 ends: 55760 + 22 = 55782, and 55822 - 55782 =
            // 40.
            return TextEncoding.GetString(EncodedBytes, 55822, 20);
        }
        internal static string DecodeText016() {
            // Covers 55376 through 55401, 13 code units. DecodeText224 starts higher up at 55510
            // and ends at 55585.
            return TextEncoding.GetString(EncodedBytes, 55376, 26);
        }
        internal static string DecodeText017() {
            return TextEncoding.GetString(EncodedBytes, 32656, 156);
        }
        internal static string DecodeText018() {
            // Starts right where DecodeText415 stops, 54156 + 22 = 54178, and runs to 54367. The
            // two read adjoining bytes and share none, so DecodeText415 cannot grow without
            // running into this slice.
            return TextEncoding.GetString(EncodedBytes, 54178, 190);
        }
        internal static string DecodeText019() {
            // 80 bytes, 25892 through 25971. DecodeSegment25830_30 ends at 25859, 32 bytes before
            // it.
            return TextEncoding.GetString(EncodedBytes, 25892, 80);
        }
        internal static string DecodeText020() {
            // Ends at 24559, and DecodeText390 begins at 24560 = 24384 + 176, so the two are
            // contiguous. DecodeText390 then stops at 24585.
            return TextEncoding.GetString(EncodedBytes, 24384, 176);
        }
        internal static string DecodeText021() {
            // Runs 41016 through 41111. DecodeText187 follows at 41170. Further up, DecodeText290
            // ends at 41331, right before DecodeText365 starts at 41332 (41258 + 74).
            return TextEncoding.GetString(EncodedBytes, 41016, 96);
        }
        internal static string DecodeText022() {
            // Ends where DecodeText045 starts, 14818 + 78 = 14896. These 78 bytes and
            // DecodeText045's 18 form one unbroken run from 14818 to 14913.
            return TextEncoding.GetString(EncodedBytes, 14818, 78);
        }
        internal static string DecodeText023() {
            // 218 bytes give 109 code units, bytes 13148 through 13365. DecodeText032 ends 48
            // bytes below, at 13099.
            return TextEncoding.GetString(EncodedBytes, 13148, 218);
        }
        internal static string DecodeText024() {
            return TextEncoding.GetString(EncodedBytes, 8576, 92);
        }
        internal static string DecodeText025() {
            // Begins where DecodeText413 ends, 7170 + 18 = 7188, and runs to 7263. DecodeText267,
            // 7124 through 7161, stops 8 bytes before DecodeText413 starts.
            return TextEncoding.GetString(EncodedBytes, 7188, 76);
        }
        internal static string DecodeText026() {
            // Starts where DecodeText110 ends: 5180 + 40 = 5220. DecodeText115 reads the first 32
            // of those same 40 bytes.
            return TextEncoding.GetString(EncodedBytes, 5220, 214);
        }
        internal static string DecodeText027() {
            // The 252 bytes run from 1052 through 1303. DecodeText262 begins 124 bytes after the
            // last of them, at 1428.
            return TextEncoding.GetString(EncodedBytes, 1052, 252);
        }
        internal static string DecodeText028() {
            // Starts at the same offset as DecodeText024 and reads only the first 48 of its 92
            // bytes, 8576 through 8623. Changing any of those bytes changes both strings.
            return TextEncoding.GetString(EncodedBytes, 8576, 48);
        }
        internal static string DecodeText029() {
            // 76 bytes at 87946 run to 88021. DecodeText357 ends 34 bytes earlier, at 87911.
            return TextEncoding.GetString(EncodedBytes, 87946, 76);
        }
        internal static string DecodeText030() {
            // Ends at 86547, ten bytes before DecodeText359 starts at 86558.
            return TextEncoding.GetString(EncodedBytes, 86472, 76);
        }
        internal static string DecodeText031() {
            // Starts where DecodeText247 ends: 84976 + 140 = 85116.
            return TextEncoding.GetString(EncodedBytes, 85116, 200);
        }
        internal static string DecodeText032() {
            return TextEncoding.GetString(EncodedBytes, 13024, 76);
        }
        internal static string DecodeText033() {
            // Covers 80158 through 80223. DecodeText081 continues from 80224, so the two form one
            // 88-byte run up to 80245.
            return TextEncoding.GetString(EncodedBytes, 80158, 66);
        }
        internal static string DecodeText034() {
            // 190 bytes, 34274 through 34463. DecodeAt34510Length42 begins 46 bytes past this
            // slice.
            return TextEncoding.GetString(EncodedBytes, 34274, 190);
        }
        internal static string DecodeText035() {
            // At 886 bytes this is the longest slice in the file, covering 75266 through 76151. No
            // other accessor here reads inside that span, so its bytes can change without touching
            // any other text in this file.
            return TextEncoding.GetString(EncodedBytes, 75266, 886);
        }
        internal static string DecodeText036() {
            // Starts 6 bytes after DecodeText280 ends (58492 + 42 = 58534) and runs to 58615.
            return TextEncoding.GetString(EncodedBytes, 58540, 76);
        }
        internal static string DecodeText037() {
            return TextEncoding.GetString(EncodedBytes, 57134, 14);
        }
        internal static string DecodeText038() {
            // 484 bytes, 242 code units, from 56180 to 56663. DecodeText310 starts 60 bytes later
            // at 56724.
            return TextEncoding.GetString(EncodedBytes, 56180, 484);
        }
        internal static string DecodeText039() {
            // Covers 46878 through 46943. DecodeText230 ends below it at 46333, and DecodeText142
            // begins above it at 47058.
            return TextEncoding.GetString(EncodedBytes, 46878, 66);
        }
        internal static string DecodeText040() {
            // Same 484-byte count as DecodeText038 but at 44750, so it spans 44750 through 45233
            // and shares no byte with it. DecodeText400 ends at 44611, below it.
            return TextEncoding.GetString(EncodedBytes, 44750, 484);
        }
        internal static string DecodeText041() {
            return TextEncoding.GetString(EncodedBytes, 36068, 110);
        }
        internal static string DecodeText042() {
            // Starts exactly where DecodeAt34510Length42 ends, 34510 + 42 = 34552.
            return TextEncoding.GetString(EncodedBytes, 34552, 72);
        }
        internal static string DecodeText043() {
            // Starts where DecodeText126 ends, 33338 + 50 = 33388, and stops at 33447.
            return TextEncoding.GetString(EncodedBytes, 33388, 60);
        }
        internal static string DecodeText044() {
            // Ends at 49115, the byte before DecodeAt49116Length62. That slice ends where
            // DecodeText329 begins at 49178, and DecodeText143 follows, so 48940 through 49247 is
            // one unbroken run of four slices.
            return TextEncoding.GetString(EncodedBytes, 48940, 176);
        }
        internal static string DecodeText045() {
            return TextEncoding.GetString(EncodedBytes, 14896, 18);
        }
        internal static string DecodeText046() {
            // Bytes 72324 through 72425. DecodeText320 starts 46 bytes later at 72472.
            return TextEncoding.GetString(EncodedBytes, 72324, 102);
        }
        internal static string DecodeText047() {
            // Starts where DecodeText121 ends (54662 + 36 = 54698). It ends at 54773, just before
            // DecodeText312 at 54774.
            return TextEncoding.GetString(EncodedBytes, 54698, 76);
        }
        internal static string DecodeText048() {
            // 50 bytes from 53014, ending at 53063. DecodeAt52950Length34 ends 30 bytes before it,
            // at 52983.
            return TextEncoding.GetString(EncodedBytes, 53014, 50);
        }
        internal static string DecodeText049() {
            return TextEncoding.GetString(EncodedBytes, 51912, 26);
        }
        internal static string DecodeText050() {
            return TextEncoding.GetString(EncodedBytes, 51248, 36);
        }
        internal static string DecodeText051() {
            return TextEncoding.GetString(EncodedBytes, 50750, 78);
        }
        /// <summary>
        /// Bytes 50792 through 50815 lie inside DecodeText051's range, 50750 through 50827.
        /// </summary>
        internal static string DecodeText052() {
            return TextEncoding.GetString(EncodedBytes, 50792, 24);
        }
        internal static string DecodeText053() {
            // Ends at 62841. DecodeText414 starts at 62922 and leads straight into
            // DecodeAt62938Length146, since 62922 + 16 = 62938.
            return TextEncoding.GetString(EncodedBytes, 62748, 94);
        }
        internal static string DecodeText054() {
            return TextEncoding.GetString(EncodedBytes, 60986, 36);
        }
        internal static string DecodeText055() {
            return TextEncoding.GetString(EncodedBytes, 26612, 20);
        }
        internal static string DecodeText056() {
            // Runs 60024 through 60103. DecodeText168 starts 70 bytes after it, at 60174.
            return TextEncoding.GetString(EncodedBytes, 60024, 80);
        }
        internal static string DecodeText057() {
            // Ends where DecodeText223 begins, 58194 + 24 = 58218, so these two cover 58194
            // through 58335 with no gap.
            return TextEncoding.GetString(EncodedBytes, 58194, 24);
        }
        /// <summary>
        /// Bytes 13166 through 13175 lie inside DecodeText023's range, 13148 through 13365. Editing
        /// them changes both strings.
        /// </summary>
        internal static string DecodeText058() {
            return TextEncoding.GetString(EncodedBytes, 13166, 10);
        }
        /// <summary>
        /// Bytes 1094 through 1101 lie inside DecodeText027's range, 1052 through 1303.
        /// </summary>
        internal static string DecodeText059() {
            return TextEncoding.GetString(EncodedBytes, 1094, 8);
        }
        internal static string DecodeText060() {
            return TextEncoding.GetString(EncodedBytes, 54928, 10);
        }
        /// <summary>
        /// Bytes 48966 through 48979 lie inside DecodeText044's range, 48940 through 49115.
        /// </summary>
        internal static string DecodeText061() {
            return TextEncoding.GetString(EncodedBytes, 48966, 14);
        }
        internal static string DecodeText062() {
            // 76 bytes at 71268, ending at 71343. It lies between DecodeText175, which stops at
            // 71169, and DecodeText402 at 71602.
            return TextEncoding.GetString(EncodedBytes, 71268, 76);
        }
        internal static string DecodeText063() {
            return TextEncoding.GetString(EncodedBytes, 69656, 28);
        }
        internal static string DecodeText064() {
            return TextEncoding.GetString(EncodedBytes, 29834, 36);
        }
        internal static string DecodeText065() {
            return TextEncoding.GetString(EncodedBytes, 68010, 18);
        }
        internal static string DecodeText066() {
            // Ends at 89661, 32 bytes before DecodeText254 begins at 89694.
            return TextEncoding.GetString(EncodedBytes, 89636, 26);
        }
        internal static string DecodeText067() {
            // Starts at 67802, where DecodeText322 ends (67754 + 48). The shorter DecodeText326
            // ends 6 bytes earlier.
            return TextEncoding.GetString(EncodedBytes, 67802, 22);
        }
        internal static string DecodeText068() {
            // Starts where DecodeText157 ends: 67284 + 18 = 67302.
            return TextEncoding.GetString(EncodedBytes, 67302, 24);
        }
        internal static string DecodeText069() {
            // Starts 24 bytes after DecodeText318 ends: 66706 + 52 = 66758, and 66782 - 66758 =
            // 24.
            return TextEncoding.GetString(EncodedBytes, 66782, 30);
        }
        internal static string DecodeText070() {
            return TextEncoding.GetString(EncodedBytes, 66144, 20);
        }
        internal static string DecodeText071() {
            // Fills the bytes between DecodeText293 and DecodeText160 exactly: 65700 + 46 = 65746,
            // and 65746 + 42 = 65788.
            return TextEncoding.GetString(EncodedBytes, 65746, 42);
        }
        internal static string DecodeText072() {
            // Bytes 64788 through 64857, above DecodeText178, which ends at 64731.
            return TextEncoding.GetString(EncodedBytes, 64788, 70);
        }
        /// <summary>
        /// Bytes 34308 through 34321 lie inside DecodeText034's range, 34274 through 34463.
        /// </summary>
        internal static string DecodeText073() {
            return TextEncoding.GetString(EncodedBytes, 34308, 14);
        }
        internal static string DecodeText074() {
            // Seven code units at 9824 through 9837. DecodeText205 ends 192 bytes earlier, at
            // 9631.
            return TextEncoding.GetString(EncodedBytes, 9824, 14);
        }
        internal static string DecodeText075() {
            // Starts where DecodeText174 ends: 71852 + 48 = 71900.
            return TextEncoding.GetString(EncodedBytes, 71900, 24);
        }
        internal static string DecodeText076() {
            // Eighteen bytes at 3352, nine code units, ending at 3369.
            return TextEncoding.GetString(EncodedBytes, 3352, 18);
        }
        /// <summary>
        /// Ends at 1051, one byte before DecodeText027 begins at 1052. A larger count here would
        /// run into that text.
        /// </summary>
        internal static string DecodeText077() {
            return TextEncoding.GetString(EncodedBytes, 1044, 8);
        }
        internal static string DecodeText078() {
            return TextEncoding.GetString(EncodedBytes, 81836, 18);
        }
        internal static string DecodeText079() {
            return TextEncoding.GetString(EncodedBytes, 81518, 34);
        }
        internal static string DecodeText080() {
            // Starts 78 bytes after DecodeText045 ends at 14913, that is at 14992, and ends at
            // 15013.
            return TextEncoding.GetString(EncodedBytes, 14992, 22);
        }
        internal static string DecodeText081() {
            // Starts where DecodeText033 ends: 80158 + 66 = 80224.
            return TextEncoding.GetString(EncodedBytes, 80224, 22);
        }
        internal static string DecodeText082() {
            return TextEncoding.GetString(EncodedBytes, 27642, 20);
        }
        /// <summary>
        /// Ends on the same byte as DecodeText082. Both 27648 + 14 and 27642 + 20 stop before
        /// 27662, so this slice is the last 14 bytes of that one. DecodeText317 begins at 27662,
        /// directly after both.
        /// </summary>
        internal static string DecodeText083() {
            return TextEncoding.GetString(EncodedBytes, 27648, 14);
        }
        internal static string DecodeText084() {
            // 36 bytes at 79480, ending at 79515, which is 202 bytes before DecodeText323 at
            // 79718.
            return TextEncoding.GetString(EncodedBytes, 79480, 36);
        }
        /// <summary>
        /// Lies inside DecodeText094's range and ends with it: 73466 + 34 = 73454 + 46 = 73500.
        /// </summary>
        internal static string DecodeText085() {
            return TextEncoding.GetString(EncodedBytes, 73466, 34);
        }
        internal static string DecodeText086() {
            return TextEncoding.GetString(EncodedBytes, 38860, 22);
        }
        internal static string DecodeText087() {
            // Ends at 50297, the byte before DecodeText403 starts at 50298 = 50270 + 28.
            return TextEncoding.GetString(EncodedBytes, 50270, 28);
        }
        internal static string DecodeText088() {
            return TextEncoding.GetString(EncodedBytes, 78054, 34);
        }
        internal static string DecodeText089() {
            // Bytes 10908 through 10937. DecodeText107 ends 32 bytes lower, at 10875.
            return TextEncoding.GetString(EncodedBytes, 10908, 30);
        }
        internal static string DecodeText090() {
            return TextEncoding.GetString(EncodedBytes, 76702, 28);
        }
        internal static string DecodeText091() {
            return TextEncoding.GetString(EncodedBytes, 74852, 28);
        }
        internal static string DecodeText092() {
            return TextEncoding.GetString(EncodedBytes, 74462, 30);
        }
        internal static string DecodeText093() {
            return TextEncoding.GetString(EncodedBytes, 8234, 24);
        }
        internal static string DecodeText094() {
            return TextEncoding.GetString(EncodedBytes, 73454, 46);
        }
        internal static string DecodeText095() {
            // 52 bytes, 91212 through 91263. DecodeText352 starts above it at 91524 and
            // DecodeText212 at 91648.
            return TextEncoding.GetString(EncodedBytes, 91212, 52);
        }
        internal static string DecodeText096() {
            // Ends at 90215, twelve bytes before DecodeText243 begins at 90228.
            return TextEncoding.GetString(EncodedBytes, 90184, 32);
        }
        internal static string DecodeText097() {
            // Starts where DecodeText254 ends: 89694 + 34 = 89728.
            return TextEncoding.GetString(EncodedBytes, 89728, 66);
        }
        internal static string DecodeText098() {
            // Runs 88552 through 88629. DecodeText214 starts 126 bytes later at 88756.
            return TextEncoding.GetString(EncodedBytes, 88552, 78);
        }
        internal static string DecodeText099() {
            // Starts where DecodeText359 stops: 86558 + 38 = 86596.
            return TextEncoding.GetString(EncodedBytes, 86596, 236);
        }
        internal static string DecodeText100() {
            return TextEncoding.GetString(EncodedBytes, 82264, 44);
        }
        internal static string DecodeText101() {
            return TextEncoding.GetString(EncodedBytes, 92150, 18);
        }
        internal static string DecodeText102() {
            // Two bytes, the shortest count in this file, shared with DecodeText118 and
            // DecodeText401.
            return TextEncoding.GetString(EncodedBytes, 230, 2);
        }
        internal static string DecodeText103() {
            return TextEncoding.GetString(EncodedBytes, 1466, 8);
        }
        internal static string DecodeText104() {
            // Covers 2936 through 3005. DecodeText348 starts 54 bytes later at 3060.
            return TextEncoding.GetString(EncodedBytes, 2936, 70);
        }
        internal static string DecodeText105() {
            return TextEncoding.GetString(EncodedBytes, 20610, 46);
        }
        internal static string DecodeText106() {
            // Starts 12 bytes after DecodeText321 ends (13892 + 36 = 13928) and stops at 13999.
            return TextEncoding.GetString(EncodedBytes, 13940, 60);
        }
        internal static string DecodeText107() {
            return TextEncoding.GetString(EncodedBytes, 10828, 48);
        }
        internal static string DecodeText108() {
            return TextEncoding.GetString(EncodedBytes, 9444, 40);
        }
        internal static string DecodeText109() {
            // 48 bytes from 6578 to 6625. DecodeText268 ends 136 bytes earlier, at 6441.
            return TextEncoding.GetString(EncodedBytes, 6578, 48);
        }
        internal static string DecodeText110() {
            return TextEncoding.GetString(EncodedBytes, 5180, 40);
        }
        internal static string DecodeText111() {
            // Sits with no gap between DecodeText346, which ends at 4591, and DecodeText316, which
            // starts at 4642 = 4592 + 50.
            return TextEncoding.GetString(EncodedBytes, 4592, 50);
        }
        internal static string DecodeText112() {
            return TextEncoding.GetString(EncodedBytes, 3594, 42);
        }
        internal static string DecodeText113() {
            // Ends where DecodeText237 starts: 19338 + 72 = 19410. DecodeText237 then runs to
            // 19479.
            return TextEncoding.GetString(EncodedBytes, 19338, 72);
        }
        internal static string DecodeText114() {
            // Shares the start 9444 with DecodeText108 and reads 32 of its 40 bytes. DecodeText115
            // and DecodeText110 share 5180 the same way, and DecodeText116 and DecodeText112 share
            // 3594. Each shorter slice is 8 bytes shorter.
            return TextEncoding.GetString(EncodedBytes, 9444, 32);
        }
        internal static string DecodeText115() {
            return TextEncoding.GetString(EncodedBytes, 5180, 32);
        }
        internal static string DecodeText116() {
            return TextEncoding.GetString(EncodedBytes, 3594, 34);
        }
        internal static string DecodeText117() {
            // Bytes 23250 through 23323. DecodeText392 ends 26 bytes below, at 23223.
            return TextEncoding.GetString(EncodedBytes, 23250, 74);
        }
        internal static string DecodeText118() {
            // Two bytes at 114, a single UTF-16 code unit, the same width as DecodeAt0Length2 and
            // the other two-byte accessors.
            return TextEncoding.GetString(EncodedBytes, 114, 2);
        }
        internal static string DecodeText119() {
            return TextEncoding.GetString(EncodedBytes, 27994, 56);
        }
        internal static string DecodeText120() {
            // Four bytes, two code units, at 27476 through 27479.
            return TextEncoding.GetString(EncodedBytes, 27476, 4);
        }
        internal static string DecodeText121() {
            return TextEncoding.GetString(EncodedBytes, 54662, 36);
        }
        internal static string DecodeText122() {
            // 140 bytes at 31722 end at 31861, 18 bytes before DecodeAt31880Length44.
            return TextEncoding.GetString(EncodedBytes, 31722, 140);
        }
        internal static string DecodeText123() {
            // Starts where DecodeText266 ends, 7822 + 32 = 7854, and runs to 7881.
            return TextEncoding.GetString(EncodedBytes, 7854, 28);
        }
        internal static string DecodeText124() {
            return TextEncoding.GetString(EncodedBytes, 34860, 52);
        }
        internal static string DecodeText125() {
            // Starts where DecodeText164 ends: 62240 + 24 = 62264.
            return TextEncoding.GetString(EncodedBytes, 62264, 48);
        }
        internal static string DecodeText126() {
            return TextEncoding.GetString(EncodedBytes, 33338, 50);
        }
        internal static string DecodeText127() {
            return TextEncoding.GetString(EncodedBytes, 39420, 28);
        }
        internal static string DecodeText128() {
            return TextEncoding.GetString(EncodedBytes, 63946, 18);
        }
        internal static string DecodeText129() {
            return TextEncoding.GetString(EncodedBytes, 38888, 42);
        }
        internal static string DecodeText130() {
            return TextEncoding.GetString(EncodedBytes, 38206, 34);
        }
        internal static string DecodeText131() {
            return TextEncoding.GetString(EncodedBytes, 37692, 32);
        }
        /// <summary>
        /// Starts at 37048, where DecodeText009 ends (36888 + 160). It ends at 37079, just before
        /// DecodeText232 at 37080. There is no spare byte on either side.
        /// </summary>
        internal static string DecodeText132() {
            return TextEncoding.GetString(EncodedBytes, 37048, 32);
        }
        internal static string DecodeText133() {
            // Extends the run that DecodeText233 opens by one more slice: 36436 + 32 = 36468,
            // where DecodeAt36468Length34 begins. So 36238 through 36501 belongs to four slices
            // laid end to end.
            return TextEncoding.GetString(EncodedBytes, 36436, 32);
        }
        internal static string DecodeText134() {
            return TextEncoding.GetString(EncodedBytes, 64276, 36);
        }
        internal static string DecodeText135() {
            return TextEncoding.GetString(EncodedBytes, 43836, 18);
        }
        internal static string DecodeText136() {
            return TextEncoding.GetString(EncodedBytes, 43498, 20);
        }
        internal static string DecodeText137() {
            return TextEncoding.GetString(EncodedBytes, 73264, 20);
        }
        internal static string DecodeText138() {
            // Ends where DecodeText249 begins, 45566 + 28 = 45594. DecodeText249 then covers 154
            // bytes up to 45747.
            return TextEncoding.GetString(EncodedBytes, 45566, 28);
        }
        internal static string DecodeText139() {
            return TextEncoding.GetString(EncodedBytes, 48056, 14);
        }
        internal static string DecodeText140() {
            return TextEncoding.GetString(EncodedBytes, 47746, 20);
        }
        internal static string DecodeText141() {
            // Ends at 47525, right before DecodeAt47526Length36, which ends right before
            // DecodeText407 at 47562. So 47506 through 47597 is three slices with no gap.
            return TextEncoding.GetString(EncodedBytes, 47506, 20);
        }
        internal static string DecodeText142() {
            // Stops at 47085, so DecodeAt47086Length40 starts on the next byte and runs to 47125.
            return TextEncoding.GetString(EncodedBytes, 47058, 28);
        }
        internal static string DecodeText143() {
            // Starts where DecodeText329 ends: 49178 + 42 = 49220.
            return TextEncoding.GetString(EncodedBytes, 49220, 28);
        }
        internal static string DecodeText144() {
            return TextEncoding.GetString(EncodedBytes, 48690, 22);
        }
        internal static string DecodeText145() {
            return TextEncoding.GetString(EncodedBytes, 44450, 68);
        }
        internal static string DecodeText146() {
            return TextEncoding.GetString(EncodedBytes, 55158, 52);
        }
        internal static string DecodeText147() {
            // Four bytes at 53960, two code units. DecodeAt53822Length92 ends 46 bytes earlier, at
            // 53913.
            return TextEncoding.GetString(EncodedBytes, 53960, 4);
        }
        internal static string DecodeText148() {
            // Twelve bytes at 154 through 165, two bytes before DecodeAt168Length2.
            return TextEncoding.GetString(EncodedBytes, 154, 12);
        }
        internal static string DecodeText149() {
            return TextEncoding.GetString(EncodedBytes, 11626, 26);
        }
        internal static string DecodeText150() {
            return TextEncoding.GetString(EncodedBytes, 72596, 42);
        }
        internal static string DecodeText151() {
            return TextEncoding.GetString(EncodedBytes, 50516, 54);
        }
        internal static string DecodeText152() {
            // Begins where DecodeAt1844Length18 ends, 1844 + 18 = 1862, and ends at 1871.
            return TextEncoding.GetString(EncodedBytes, 1862, 10);
        }
        internal static string DecodeText153() {
            return TextEncoding.GetString(EncodedBytes, 58012, 24);
        }
        internal static string DecodeText154() {
            return TextEncoding.GetString(EncodedBytes, 64186, 24);
        }
        internal static string DecodeText155() {
            // Starts at 56758, where DecodeText310 ends (56724 + 34). DecodeText314, the shorter
            // slice at 56724, stops 6 bytes sooner, at 56751.
            return TextEncoding.GetString(EncodedBytes, 56758, 34);
        }
        internal static string DecodeText156() {
            // Begins right after DecodeText311, 55716 + 44 = 55760. DecodeText315, also at 55716
            // but 38 bytes long, leaves 6 bytes before this slice.
            return TextEncoding.GetString(EncodedBytes, 55760, 22);
        }
        internal static string DecodeText157() {
            return TextEncoding.GetString(EncodedBytes, 67284, 18);
        }
        internal static string DecodeText158() {
            return TextEncoding.GetString(EncodedBytes, 3776, 12);
        }
        internal static string DecodeText159() {
            return TextEncoding.GetString(EncodedBytes, 66234, 20);
        }
        internal static string DecodeText160() {
            return TextEncoding.GetString(EncodedBytes, 65788, 28);
        }
        internal static string DecodeText161() {
            // Ends where DecodeAt65276Length26 begins, 65240 + 36 = 65276. DecodeText177, just
            // below, ends at 65235, four bytes short of this start.
            return TextEncoding.GetString(EncodedBytes, 65240, 36);
        }
        internal static string DecodeText162() {
            // Starts where DecodeText128 ends: 63946 + 18 = 63964.
            return TextEncoding.GetString(EncodedBytes, 63964, 40);
        }
        internal static string DecodeText163() {
            return TextEncoding.GetString(EncodedBytes, 63386, 36);
        }
        internal static string DecodeText164() {
            return TextEncoding.GetString(EncodedBytes, 62240, 24);
        }
        internal static string DecodeText165() {
            return TextEncoding.GetString(EncodedBytes, 61836, 42);
        }
        internal static string DecodeText166() {
            return TextEncoding.GetString(EncodedBytes, 61170, 22);
        }
        internal static string DecodeText167() {
            return TextEncoding.GetString(EncodedBytes, 60890, 40);
        }
        internal static string DecodeText168() {
            return TextEncoding.GetString(EncodedBytes, 60174, 20);
        }
        internal static string DecodeText169() {
            return TextEncoding.GetString(EncodedBytes, 59602, 16);
        }
        internal static string DecodeText170() {
            return TextEncoding.GetString(EncodedBytes, 59300, 28);
        }
        internal static string DecodeText171() {
            return TextEncoding.GetString(EncodedBytes, 58660, 24);
        }
        internal static string DecodeText172() {
            // Ends at 70951, directly before 70952, the shared start of DecodeText297 and
            // DecodeText303.
            return TextEncoding.GetString(EncodedBytes, 70854, 98);
        }
        internal static string DecodeText173() {
            // 310 bytes, 155 code units, from 20662 to 20971. DecodeText264 begins 194 bytes later
            // at 21166.
            return TextEncoding.GetString(EncodedBytes, 20662, 310);
        }
        internal static string DecodeText174() {
            return TextEncoding.GetString(EncodedBytes, 71852, 48);
        }
        internal static string DecodeText175() {
            // Starts where DecodeAt71026Length20 stops, 71026 + 20 = 71046, and covers 124 bytes
            // to 71169.
            return TextEncoding.GetString(EncodedBytes, 71046, 124);
        }
        internal static string DecodeText176() {
            // Ends where DecodeAt68298Length22 starts, 68140 + 158 = 68298, so the two read 68140
            // through 68319 in one run.
            return TextEncoding.GetString(EncodedBytes, 68140, 158);
        }
        internal static string DecodeText177() {
            return TextEncoding.GetString(EncodedBytes, 65218, 18);
        }
        internal static string DecodeText178() {
            // 338 bytes, 64394 through 64731. DecodeText072 starts 56 bytes after its end.
            return TextEncoding.GetString(EncodedBytes, 64394, 338);
        }
        internal static string DecodeText179() {
            // Ends where DecodeText280 begins, 58344 + 148 = 58492. DecodeText223 ends eight bytes
            // before this start, at 58335.
            return TextEncoding.GetString(EncodedBytes, 58344, 148);
        }
        internal static string DecodeText180() {
            // Six bytes, three code units, at 22288 through 22293.
            return TextEncoding.GetString(EncodedBytes, 22288, 6);
        }
        internal static string DecodeText181() {
            // Starts where DecodeText060 ends: 54928 + 10 = 54938.
            return TextEncoding.GetString(EncodedBytes, 54938, 144);
        }
        internal static string DecodeText182() {
            // 322 bytes from 51560 to 51881. DecodeText049 begins 30 bytes later, at 51912.
            return TextEncoding.GetString(EncodedBytes, 51560, 322);
        }
        internal static string DecodeText183() {
            return TextEncoding.GetString(EncodedBytes, 80704, 154);
        }
        internal static string DecodeText184() {
            return TextEncoding.GetString(EncodedBytes, 78250, 12);
        }
        internal static string DecodeText185() {
            // 24 bytes at 42044. DecodeText399 ends 28 bytes below, at 42015.
            return TextEncoding.GetString(EncodedBytes, 42044, 24);
        }
        internal static string DecodeText186() {
            return TextEncoding.GetString(EncodedBytes, 3134, 30);
        }
        internal static string DecodeText187() {
            return TextEncoding.GetString(EncodedBytes, 41170, 68);
        }
        internal static string DecodeText188() {
            return TextEncoding.GetString(EncodedBytes, 39778, 14);
        }
        internal static string DecodeText189() {
            // Ends at 74811. DecodeText091 starts 40 bytes later at 74852.
            return TextEncoding.GetString(EncodedBytes, 74736, 76);
        }
        /// <summary>
        /// Reads 12 of the 14 bytes at 39778 that DecodeText188 reads.
        /// </summary>
        internal static string DecodeText190() {
            return TextEncoding.GetString(EncodedBytes, 39778, 12);
        }
        internal static string DecodeText191() {
            return TextEncoding.GetString(EncodedBytes, 37940, 68);
        }
        internal static string DecodeText192() {
            return TextEncoding.GetString(EncodedBytes, 36706, 70);
        }
        internal static string DecodeText193() {
            return TextEncoding.GetString(EncodedBytes, 35542, 80);
        }
        internal static string DecodeText194() {
            // Covers 34004 through 34129. DecodeText034 starts 144 bytes later at 34274.
            return TextEncoding.GetString(EncodedBytes, 34004, 126);
        }
        internal static string DecodeText195() {
            return TextEncoding.GetString(EncodedBytes, 65918, 130);
        }
        internal static string DecodeText196() {
            return TextEncoding.GetString(EncodedBytes, 38012, 166);
        }
        internal static string DecodeText197() {
            // Ends at 60349, ten bytes before DecodeAt60360Length116.
            return TextEncoding.GetString(EncodedBytes, 60226, 124);
        }
        internal static string DecodeText198() {
            return TextEncoding.GetString(EncodedBytes, 24114, 148);
        }
        internal static string DecodeText199() {
            // 140 bytes at 53986 end at 54125. DecodeText415 begins 30 bytes later at 54156 and
            // leads straight into DecodeText018.
            return TextEncoding.GetString(EncodedBytes, 53986, 140);
        }
        internal static string DecodeText200() {
            return TextEncoding.GetString(EncodedBytes, 17800, 98);
        }
        internal static string DecodeText201() {
            return TextEncoding.GetString(EncodedBytes, 15728, 98);
        }
        internal static string DecodeText202() {
            return TextEncoding.GetString(EncodedBytes, 14236, 94);
        }
        internal static string DecodeText203() {
            return TextEncoding.GetString(EncodedBytes, 12148, 94);
        }
        internal static string DecodeText204() {
            // Bytes 10508 through 10537 contain DecodeAt10526Length10, which reads 10526 through
            // 10535, so changing those ten bytes alters both strings.
            return TextEncoding.GetString(EncodedBytes, 10508, 30);
        }
        internal static string DecodeText205() {
            return TextEncoding.GetString(EncodedBytes, 9514, 118);
        }
        internal static string DecodeText206() {
            return TextEncoding.GetString(EncodedBytes, 7534, 98);
        }
        internal static string DecodeText207() {
            // Ends at 5171, eight bytes before 5180, the start that DecodeText110 and
            // DecodeText115 share.
            return TextEncoding.GetString(EncodedBytes, 5058, 114);
        }
        /// <summary>
        /// Starts at 3134 like DecodeText186 but reads 2 bytes more, 32 against 30. Those two extra
        /// bytes belong to this accessor alone.
        /// </summary>
        internal static string DecodeText208() {
            return TextEncoding.GetString(EncodedBytes, 3134, 32);
        }
        internal static string DecodeText209() {
            // The last of six slices laid end to end from 2092: DecodeAt2092Length14,
            // DecodeAt2106Length26, DecodeText349, DecodeAt2190Length42, DecodeAt2232Length22,
            // then this one. It starts at 2232 + 22 = 2254 and ends at 2341.
            return TextEncoding.GetString(EncodedBytes, 2254, 88);
        }
        internal static string DecodeText210() {
            // Starts where DecodeAt362Length10 ends, 362 + 10 = 372, and runs to 413.
            return TextEncoding.GetString(EncodedBytes, 372, 42);
        }
        internal static string DecodeText211() {
            return TextEncoding.GetString(EncodedBytes, 92090, 28);
        }
        internal static string DecodeText212() {
            return TextEncoding.GetString(EncodedBytes, 91648, 40);
        }
        internal static string DecodeText213() {
            return TextEncoding.GetString(EncodedBytes, 90840, 122);
        }
        internal static string DecodeText214() {
            return TextEncoding.GetString(EncodedBytes, 88756, 276);
        }
        internal static string DecodeText215() {
            // Starts where DecodeText014 stops: 83522 + 18 = 83540.
            return TextEncoding.GetString(EncodedBytes, 83540, 288);
        }
        internal static string DecodeText216() {
            // Ends where DecodeSegment18410_32 begins, 18264 + 146 = 18410. Together they cover
            // 18264 through 18441.
            return TextEncoding.GetString(EncodedBytes, 18264, 146);
        }
        internal static string DecodeText217() {
            return TextEncoding.GetString(EncodedBytes, 80546, 102);
        }
        internal static string DecodeText218() {
            return TextEncoding.GetString(EncodedBytes, 73728, 70);
        }
        internal static string DecodeText219() {
            return TextEncoding.GetString(EncodedBytes, 72156, 122);
        }
        internal static string DecodeText220() {
            // Begins at 69986, directly after DecodeAt69952Length34 (69952 + 34 = 69986), and ends
            // at 70205.
            return TextEncoding.GetString(EncodedBytes, 69986, 220);
        }
        internal static string DecodeText221() {
            // 206 bytes at 65476 end at 65681, 18 bytes before DecodeText293 opens the gapless run
            // at 65700.
            return TextEncoding.GetString(EncodedBytes, 65476, 206);
        }
        internal static string DecodeText222() {
            // Ends at 61621. DecodeAt61628Length32 begins six bytes later.
            return TextEncoding.GetString(EncodedBytes, 61444, 178);
        }
        internal static string DecodeText223() {
            return TextEncoding.GetString(EncodedBytes, 58218, 118);
        }
        internal static string DecodeText224() {
            return TextEncoding.GetString(EncodedBytes, 55510, 76);
        }
        internal static string DecodeText225() {
            return TextEncoding.GetString(EncodedBytes, 85890, 206);
        }
        internal static string DecodeText226() {
            return TextEncoding.GetString(EncodedBytes, 49862, 54);
        }
        internal static string DecodeText227() {
            return TextEncoding.GetString(EncodedBytes, 81140, 52);
        }
        internal static string DecodeText228() {
            // Starts where DecodeText323 ends: 79718 + 82 = 79800.
            return TextEncoding.GetString(EncodedBytes, 79800, 42);
        }
        /// <summary>
        /// Ends with DecodeText226: 49890 + 26 = 49862 + 54 = 49916. These 26 bytes are the tail of
        /// that slice.
        /// </summary>
        internal static string DecodeText229() {
            return TextEncoding.GetString(EncodedBytes, 49890, 26);
        }
        internal static string DecodeText230() {
            // Starts where DecodeAt45980Length28 ends, 45980 + 28 = 46008. It is 326 bytes long
            // and ends at 46333.
            return TextEncoding.GetString(EncodedBytes, 46008, 326);
        }
        internal static string DecodeText231() {
            // Starts 6 bytes after DecodeText291 ends (39806 + 82 = 39888) and runs to 40051.
            return TextEncoding.GetString(EncodedBytes, 39894, 158);
        }
        internal static string DecodeText232() {
            return TextEncoding.GetString(EncodedBytes, 37080, 38);
        }
        /// <summary>
        /// Ends at 36365, right before DecodeText279 at 36366. That slice in turn ends right before
        /// DecodeText133 at 36436 (36366 + 70). A longer count here would take bytes from those
        /// slices.
        /// </summary>
        internal static string DecodeText233() {
            return TextEncoding.GetString(EncodedBytes, 36238, 128);
        }
        internal static string DecodeText234() {
            // 274 bytes, 3858 through 4131. DecodeText265 starts 214 bytes past its end.
            return TextEncoding.GetString(EncodedBytes, 3858, 274);
        }
        internal static string DecodeText235() {
            // Ends at 29663. DecodeAt29262Length98 ends just below at 29359, leaving 18 bytes
            // before this start.
            return TextEncoding.GetString(EncodedBytes, 29378, 286);
        }
        internal static string DecodeText236() {
            // Bytes 23878 through 24081. DecodeText198 begins 32 bytes later at 24114.
            return TextEncoding.GetString(EncodedBytes, 23878, 204);
        }
        internal static string DecodeText237() {
            return TextEncoding.GetString(EncodedBytes, 19410, 70);
        }
        internal static string DecodeText238() {
            // 212 bytes at 48100, through 48311. DecodeText139 ends 30 bytes before it, at 48069.
            return TextEncoding.GetString(EncodedBytes, 48100, 212);
        }
        internal static string DecodeText239() {
            // Begins where DecodeText136 ends, 43498 + 20 = 43518, and ends at 43741.
            return TextEncoding.GetString(EncodedBytes, 43518, 224);
        }
        internal static string DecodeText240() {
            // Ends where DecodeText340 and its shorter partner DecodeText374 begin: 9254 + 110 =
            // 9364.
            return TextEncoding.GetString(EncodedBytes, 9254, 110);
        }
        internal static string DecodeText241() {
            // 324 bytes at 68630 through 68953, 162 code units.
            return TextEncoding.GetString(EncodedBytes, 68630, 324);
        }
        internal static string DecodeText242() {
            // Starts where DecodeAt442Length10 ends, 442 + 10 = 452, and runs 156 bytes to 607.
            return TextEncoding.GetString(EncodedBytes, 452, 156);
        }
        internal static string DecodeText243() {
            return TextEncoding.GetString(EncodedBytes, 90228, 12);
        }
        internal static string DecodeText244() {
            return TextEncoding.GetString(EncodedBytes, 28466, 198);
        }
        internal static string DecodeText245() {
            // Ends where DecodeText389 begins: 24970 + 60 = 25030.
            return TextEncoding.GetString(EncodedBytes, 24970, 60);
        }
        internal static string DecodeText246() {
            // Eight bytes, four code units, at 85420 through 85427. DecodeText361 ends 46 bytes
            // earlier, at 85373.
            return TextEncoding.GetString(EncodedBytes, 85420, 8);
        }
        internal static string DecodeText247() {
            return TextEncoding.GetString(EncodedBytes, 84976, 140);
        }
        internal static string DecodeText248() {
            return TextEncoding.GetString(EncodedBytes, 82416, 170);
        }
        internal static string DecodeText249() {
            return TextEncoding.GetString(EncodedBytes, 45594, 154);
        }
        internal static string DecodeText250() {
            return TextEncoding.GetString(EncodedBytes, 77018, 158);
        }
        internal static string DecodeText251() {
            // Ends at 10499, eight bytes before DecodeText204 begins at 10508.
            return TextEncoding.GetString(EncodedBytes, 10344, 156);
        }
        internal static string DecodeText252() {
            return TextEncoding.GetString(EncodedBytes, 71996, 84);
        }
        internal static string DecodeText253() {
            return TextEncoding.GetString(EncodedBytes, 89958, 26);
        }
        internal static string DecodeText254() {
            return TextEncoding.GetString(EncodedBytes, 89694, 34);
        }
        internal static string DecodeText255() {
            // Spans 33110 through 33197. DecodeAt33044Length58 ends at 33101, eight bytes before
            // it, and DecodeText126 starts higher up at 33338.
            return TextEncoding.GetString(EncodedBytes, 33110, 88);
        }
        internal static string DecodeText256() {
            // Ends where DecodeText358 begins, 87196 + 54 = 87250.
            return TextEncoding.GetString(EncodedBytes, 87196, 54);
        }
        internal static string DecodeText257() {
            return TextEncoding.GetString(EncodedBytes, 85640, 84);
        }
        internal static string DecodeText258() {
            return TextEncoding.GetString(EncodedBytes, 84184, 24);
        }
        internal static string DecodeText259() {
            return TextEncoding.GetString(EncodedBytes, 83288, 182);
        }
        internal static string DecodeText260() {
            // Ends at 59203. DecodeText397 ends 28 bytes before its start.
            return TextEncoding.GetString(EncodedBytes, 59062, 142);
        }
        internal static string DecodeText261() {
            // 14 bytes at 250 through 263, two bytes after DecodeAt246Length2 ends and two bytes
            // before DecodeText275 starts.
            return TextEncoding.GetString(EncodedBytes, 250, 14);
        }
        internal static string DecodeText262() {
            return TextEncoding.GetString(EncodedBytes, 1428, 38);
        }
        /// <summary>
        /// Reads the first 26 of the 38 bytes at 1428 that DecodeText262 reads. DecodeText262 ends
        /// at 1465, directly before DecodeText103 at 1466.
        /// </summary>
        internal static string DecodeText263() {
            return TextEncoding.GetString(EncodedBytes, 1428, 26);
        }
        internal static string DecodeText264() {
            return TextEncoding.GetString(EncodedBytes, 21166, 36);
        }
        internal static string DecodeText265() {
            return TextEncoding.GetString(EncodedBytes, 4346, 62);
        }
        internal static string DecodeText266() {
            return TextEncoding.GetString(EncodedBytes, 7822, 32);
        }
        internal static string DecodeText267() {
            return TextEncoding.GetString(EncodedBytes, 7124, 38);
        }
        internal static string DecodeText268() {
            // Starts where DecodeText344 ends, 6304 + 44 = 6348, and runs to 6441. DecodeText378,
            // also at 6304, stops 6 bytes short of this start.
            return TextEncoding.GetString(EncodedBytes, 6348, 94);
        }
        internal static string DecodeText269() {
            return TextEncoding.GetString(EncodedBytes, 13760, 30);
        }
        internal static string DecodeText270() {
            // Ends where DecodeText336 and DecodeText370 both start, 12872 + 44 = 12916.
            return TextEncoding.GetString(EncodedBytes, 12872, 44);
        }
        internal static string DecodeText271() {
            return TextEncoding.GetString(EncodedBytes, 33878, 32);
        }
        internal static string DecodeText272() {
            return TextEncoding.GetString(EncodedBytes, 33614, 14);
        }
        internal static string DecodeText273() {
            return TextEncoding.GetString(EncodedBytes, 70664, 12);
        }
        internal static string DecodeText274() {
            return TextEncoding.GetString(EncodedBytes, 43896, 84);
        }
        internal static string DecodeText275() {
            // Holds DecodeAt296Length8 inside it: bytes 296 through 303 fall within 266 through
            // 311.
            return TextEncoding.GetString(EncodedBytes, 266, 46);
        }
        internal static string DecodeText276() {
            return TextEncoding.GetString(EncodedBytes, 53148, 48);
        }
        internal static string DecodeText277() {
            return TextEncoding.GetString(EncodedBytes, 34746, 38);
        }
        internal static string DecodeText278() {
            return TextEncoding.GetString(EncodedBytes, 52002, 38);
        }
        internal static string DecodeText279() {
            return TextEncoding.GetString(EncodedBytes, 36366, 70);
        }
        internal static string DecodeText280() {
            return TextEncoding.GetString(EncodedBytes, 58492, 42);
        }
        internal static string DecodeText281() {
            return TextEncoding.GetString(EncodedBytes, 57672, 42);
        }
        internal static string DecodeText282() {
            return TextEncoding.GetString(EncodedBytes, 72744, 32);
        }
        internal static string DecodeText283() {
            return TextEncoding.GetString(EncodedBytes, 57428, 32);
        }
        internal static string DecodeText284() {
            return TextEncoding.GetString(EncodedBytes, 38286, 82);
        }
        internal static string DecodeText285() {
            return TextEncoding.GetString(EncodedBytes, 63864, 30);
        }
        internal static string DecodeText286() {
            return TextEncoding.GetString(EncodedBytes, 18994, 36);
        }
        internal static string DecodeText287() {
            // Same start as DecodeText282, 72744, but 6 fewer bytes: 26 against 32. DecodeText288
            // pairs with DecodeText283 the same way at 57428.
            return TextEncoding.GetString(EncodedBytes, 72744, 26);
        }
        internal static string DecodeText288() {
            return TextEncoding.GetString(EncodedBytes, 57428, 26);
        }
        internal static string DecodeText289() {
            return TextEncoding.GetString(EncodedBytes, 42444, 76);
        }
        internal static string DecodeText290() {
            return TextEncoding.GetString(EncodedBytes, 41258, 74);
        }
        internal static string DecodeText291() {
            return TextEncoding.GetString(EncodedBytes, 39806, 82);
        }
        internal static string DecodeText292() {
            // Begins right after DecodeAt48462Length56, since 48462 + 56 = 48518, and ends at
            // 48593.
            return TextEncoding.GetString(EncodedBytes, 48518, 76);
        }
        internal static string DecodeText293() {
            return TextEncoding.GetString(EncodedBytes, 65700, 46);
        }
        internal static string DecodeText294() {
            return TextEncoding.GetString(EncodedBytes, 45490, 62);
        }
        internal static string DecodeText295() {
            // Ends where DecodeSegment16962_14 begins, 16922 + 40 = 16962. DecodeText301's 34
            // bytes at the same start leave 6 bytes between it and that segment.
            return TextEncoding.GetString(EncodedBytes, 16922, 40);
        }
        internal static string DecodeText296() {
            // Ends at 53821, directly before DecodeAt53822Length92. DecodeText302, 6 bytes
            // shorter, ends at 53815.
            return TextEncoding.GetString(EncodedBytes, 53780, 42);
        }
        internal static string DecodeText297() {
            return TextEncoding.GetString(EncodedBytes, 70952, 40);
        }
        internal static string DecodeText298() {
            return TextEncoding.GetString(EncodedBytes, 69914, 32);
        }
        internal static string DecodeText299() {
            return TextEncoding.GetString(EncodedBytes, 69330, 38);
        }
        internal static string DecodeText300() {
            return TextEncoding.GetString(EncodedBytes, 47170, 74);
        }
        /// <summary>
        /// DecodeText301 to DecodeText305 reuse the starts of DecodeText295 to DecodeText299 and
        /// read 6 fewer bytes each. Here that is 34 bytes at 16922 against 40. Both strings in each
        /// pair come from the same bytes.
        /// </summary>
        internal static string DecodeText301() {
            return TextEncoding.GetString(EncodedBytes, 16922, 34);
        }
        internal static string DecodeText302() {
            return TextEncoding.GetString(EncodedBytes, 53780, 36);
        }
        internal static string DecodeText303() {
            return TextEncoding.GetString(EncodedBytes, 70952, 34);
        }
        internal static string DecodeText304() {
            return TextEncoding.GetString(EncodedBytes, 69914, 26);
        }
        internal static string DecodeText305() {
            return TextEncoding.GetString(EncodedBytes, 69330, 32);
        }
        internal static string DecodeText306() {
            // Opens a gapless run. This slice ends at 50515, DecodeText151 covers 50516 through
            // 50569, DecodeAt50570Length18 runs to 50587, and DecodeAt50588Length38 runs to 50625.
            return TextEncoding.GetString(EncodedBytes, 50428, 88);
        }
        internal static string DecodeText307() {
            // Starts where DecodeText134 ends (64276 + 36 = 64312). It stops at 64389, four bytes
            // before DecodeText178 at 64394.
            return TextEncoding.GetString(EncodedBytes, 64312, 78);
        }
        internal static string DecodeText308() {
            return TextEncoding.GetString(EncodedBytes, 51038, 40);
        }
        internal static string DecodeText309() {
            // Starts where DecodeText171 ends (58660 + 24 = 58684) and stops at 58747, six bytes
            // before DecodeAt58754Length48.
            return TextEncoding.GetString(EncodedBytes, 58684, 64);
        }
        internal static string DecodeText310() {
            return TextEncoding.GetString(EncodedBytes, 56724, 34);
        }
        internal static string DecodeText311() {
            return TextEncoding.GetString(EncodedBytes, 55716, 44);
        }
        internal static string DecodeText312() {
            return TextEncoding.GetString(EncodedBytes, 54774, 34);
        }
        internal static string DecodeText313() {
            // Starts where DecodeText163 ends: 63386 + 36 = 63422.
            return TextEncoding.GetString(EncodedBytes, 63422, 76);
        }
        /// <summary>
        /// Same start as DecodeText310, 56724, reading 28 of its 34 bytes. DecodeText315 and
        /// DecodeText311 do the same at 55716. So do DecodeText325 and DecodeText326 with
        /// DecodeText321 and DecodeText322.
        /// </summary>
        internal static string DecodeText314() {
            return TextEncoding.GetString(EncodedBytes, 56724, 28);
        }
        internal static string DecodeText315() {
            return TextEncoding.GetString(EncodedBytes, 55716, 38);
        }
        internal static string DecodeText316() {
            return TextEncoding.GetString(EncodedBytes, 4642, 28);
        }
        internal static string DecodeText317() {
            // 84 bytes, ending at 27745. DecodeAt27808Length28 starts 62 bytes later.
            return TextEncoding.GetString(EncodedBytes, 27662, 84);
        }
        internal static string DecodeText318() {
            return TextEncoding.GetString(EncodedBytes, 66706, 52);
        }
        internal static string DecodeText319() {
            return TextEncoding.GetString(EncodedBytes, 74064, 70);
        }
        internal static string DecodeText320() {
            return TextEncoding.GetString(EncodedBytes, 72472, 48);
        }
        internal static string DecodeText321() {
            return TextEncoding.GetString(EncodedBytes, 13892, 36);
        }
        internal static string DecodeText322() {
            return TextEncoding.GetString(EncodedBytes, 67754, 48);
        }
        internal static string DecodeText323() {
            return TextEncoding.GetString(EncodedBytes, 79718, 82);
        }
        internal static string DecodeText324() {
            return TextEncoding.GetString(EncodedBytes, 78568, 36);
        }
        internal static string DecodeText325() {
            return TextEncoding.GetString(EncodedBytes, 13892, 30);
        }
        internal static string DecodeText326() {
            return TextEncoding.GetString(EncodedBytes, 67754, 42);
        }
        internal static string DecodeText327() {
            return TextEncoding.GetString(EncodedBytes, 43180, 66);
        }
        internal static string DecodeText328() {
            return TextEncoding.GetString(EncodedBytes, 28976, 40);
        }
        internal static string DecodeText329() {
            return TextEncoding.GetString(EncodedBytes, 49178, 42);
        }
        internal static string DecodeText330() {
            return TextEncoding.GetString(EncodedBytes, 57840, 52);
        }
        internal static string DecodeText331() {
            return TextEncoding.GetString(EncodedBytes, 17028, 36);
        }
        internal static string DecodeText332() {
            return TextEncoding.GetString(EncodedBytes, 16146, 36);
        }
        internal static string DecodeText333() {
            return TextEncoding.GetString(EncodedBytes, 15332, 42);
        }
        internal static string DecodeText334() {
            // The 36 bytes from 62 through 97 contain three two-byte slices: DecodeAt66Length2,
            // DecodeAt90Length2 and DecodeAt94Length2. DecodeText368, also at 62, ends at 91, so
            // it holds the first two of those, and DecodeAt90Length2 is its final code unit.
            return TextEncoding.GetString(EncodedBytes, 62, 36);
        }
        internal static string DecodeText335() {
            return TextEncoding.GetString(EncodedBytes, 14106, 48);
        }
        internal static string DecodeText336() {
            return TextEncoding.GetString(EncodedBytes, 12916, 44);
        }
        internal static string DecodeText337() {
            // Ends where DecodeText418 begins: 12012 + 36 = 12048. Its 30-byte partner
            // DecodeText371 stops 6 bytes earlier, at 12041.
            return TextEncoding.GetString(EncodedBytes, 12012, 36);
        }
        internal static string DecodeText338() {
            return TextEncoding.GetString(EncodedBytes, 50190, 38);
        }
        internal static string DecodeText339() {
            return TextEncoding.GetString(EncodedBytes, 10718, 48);
        }
        internal static string DecodeText340() {
            return TextEncoding.GetString(EncodedBytes, 9364, 44);
        }
        internal static string DecodeText341() {
            return TextEncoding.GetString(EncodedBytes, 8404, 36);
        }
        internal static string DecodeText342() {
            return TextEncoding.GetString(EncodedBytes, 7954, 36);
        }
        internal static string DecodeText343() {
            return TextEncoding.GetString(EncodedBytes, 7286, 48);
        }
        internal static string DecodeText344() {
            return TextEncoding.GetString(EncodedBytes, 6304, 44);
        }
        internal static string DecodeText345() {
            return TextEncoding.GetString(EncodedBytes, 4928, 30);
        }
        internal static string DecodeText346() {
            return TextEncoding.GetString(EncodedBytes, 4550, 42);
        }
        internal static string DecodeText347() {
            return TextEncoding.GetString(EncodedBytes, 3670, 38);
        }
        internal static string DecodeText348() {
            return TextEncoding.GetString(EncodedBytes, 3060, 38);
        }
        internal static string DecodeText349() {
            return TextEncoding.GetString(EncodedBytes, 2132, 58);
        }
        internal static string DecodeText350() {
            // 58 bytes from 924 to 981. DecodeText077 starts 62 bytes past its end, at 1044.
            return TextEncoding.GetString(EncodedBytes, 924, 58);
        }
        internal static string DecodeText351() {
            // This slice runs from 92168 through 92203, the highest byte any accessor in this file
            // reaches. EncodedBytes must therefore hold at least 92204 bytes, or GetString rejects
            // the range. It starts right where DecodeText101 stops: 92150 + 18 = 92168.
            return TextEncoding.GetString(EncodedBytes, 92168, 36);
        }
        internal static string DecodeText352() {
            return TextEncoding.GetString(EncodedBytes, 91524, 48);
        }
        internal static string DecodeText353() {
            return TextEncoding.GetString(EncodedBytes, 90648, 44);
        }
        internal static string DecodeText354() {
            return TextEncoding.GetString(EncodedBytes, 89828, 32);
        }
        internal static string DecodeText355() {
            return TextEncoding.GetString(EncodedBytes, 89304, 32);
        }
        internal static string DecodeText356() {
            return TextEncoding.GetString(EncodedBytes, 35250, 32);
        }
        internal static string DecodeText357() {
            return TextEncoding.GetString(EncodedBytes, 87878, 34);
        }
        internal static string DecodeText358() {
            return TextEncoding.GetString(EncodedBytes, 87250, 30);
        }
        internal static string DecodeText359() {
            return TextEncoding.GetString(EncodedBytes, 86558, 38);
        }
        internal static string DecodeText360() {
            return TextEncoding.GetString(EncodedBytes, 86214, 40);
        }
        internal static string DecodeText361() {
            return TextEncoding.GetString(EncodedBytes, 85326, 48);
        }
        internal static string DecodeText362() {
            return TextEncoding.GetString(EncodedBytes, 84408, 44);
        }
        internal static string DecodeText363() {
            // Starts where DecodeText259 ends: 83288 + 182 = 83470.
            return TextEncoding.GetString(EncodedBytes, 83470, 38);
        }
        internal static string DecodeText364() {
            return TextEncoding.GetString(EncodedBytes, 82806, 32);
        }
        internal static string DecodeText365() {
            return TextEncoding.GetString(EncodedBytes, 41332, 64);
        }
        internal static string DecodeText366() {
            // Begins 66 bytes after DecodeText231 ends at 40051, and ends at 40141, 34 bytes
            // before DecodeAt40176Length168.
            return TextEncoding.GetString(EncodedBytes, 40118, 24);
        }
        internal static string DecodeText367() {
            // Most accessors from here through DecodeText384 pair with one from DecodeText333 to
            // DecodeText350. Each has the same start as its partner and reads 6 fewer bytes. For
            // example, this one reads 36 bytes at 15332, where DecodeText333 reads 42.
            // DecodeText372 is the exception; its start 36196 is not shared. Editing the bytes of
            // a longer slice also changes its shorter partner.
            return TextEncoding.GetString(EncodedBytes, 15332, 36);
        }
        internal static string DecodeText368() {
            return TextEncoding.GetString(EncodedBytes, 62, 30);
        }
        internal static string DecodeText369() {
            return TextEncoding.GetString(EncodedBytes, 14106, 42);
        }
        internal static string DecodeText370() {
            return TextEncoding.GetString(EncodedBytes, 12916, 38);
        }
        internal static string DecodeText371() {
            return TextEncoding.GetString(EncodedBytes, 12012, 30);
        }
        internal static string DecodeText372() {
            return TextEncoding.GetString(EncodedBytes, 36196, 32);
        }
        internal static string DecodeText373() {
            return TextEncoding.GetString(EncodedBytes, 10718, 42);
        }
        internal static string DecodeText374() {
            return TextEncoding.GetString(EncodedBytes, 9364, 38);
        }
        internal static string DecodeText375() {
            return TextEncoding.GetString(EncodedBytes, 8404, 30);
        }
        internal static string DecodeText376() {
            return TextEncoding.GetString(EncodedBytes, 7954, 30);
        }
        internal static string DecodeText377() {
            return TextEncoding.GetString(EncodedBytes, 7286, 42);
        }
        internal static string DecodeText378() {
            return TextEncoding.GetString(EncodedBytes, 6304, 38);
        }
        internal static string DecodeText379() {
            return TextEncoding.GetString(EncodedBytes, 4928, 24);
        }
        internal static string DecodeText380() {
            return TextEncoding.GetString(EncodedBytes, 4550, 36);
        }
        internal static string DecodeText381() {
            return TextEncoding.GetString(EncodedBytes, 3670, 32);
        }
        internal static string DecodeText382() {
            return TextEncoding.GetString(EncodedBytes, 3060, 32);
        }
        internal static string DecodeText383() {
            return TextEncoding.GetString(EncodedBytes, 2132, 52);
        }
        internal static string DecodeText384() {
            return TextEncoding.GetString(EncodedBytes, 924, 52);
        }
        internal static string DecodeText385() {
            // Ends where DecodeSegment27596_22 begins, 27566 + 30 = 27596. That segment stops at
            // 27617, 24 bytes before DecodeText082 at 27642.
            return TextEncoding.GetString(EncodedBytes, 27566, 30);
        }
        internal static string DecodeText386() {
            return TextEncoding.GetString(EncodedBytes, 26866, 42);
        }
        internal static string DecodeText387() {
            return TextEncoding.GetString(EncodedBytes, 65360, 38);
        }
        internal static string DecodeText388() {
            // Ends where DecodeAt25646Length42 begins: 25620 + 26 = 25646.
            return TextEncoding.GetString(EncodedBytes, 25620, 26);
        }
        internal static string DecodeText389() {
            return TextEncoding.GetString(EncodedBytes, 25030, 26);
        }
        internal static string DecodeText390() {
            return TextEncoding.GetString(EncodedBytes, 24560, 26);
        }
        internal static string DecodeText391() {
            return TextEncoding.GetString(EncodedBytes, 23756, 28);
        }
        internal static string DecodeText392() {
            return TextEncoding.GetString(EncodedBytes, 23200, 24);
        }
        internal static string DecodeText393() {
            return TextEncoding.GetString(EncodedBytes, 22484, 32);
        }
        internal static string DecodeText394() {
            // Ends where DecodeAt61252Length18 begins, 61218 + 34 = 61252.
            return TextEncoding.GetString(EncodedBytes, 61218, 34);
        }
        internal static string DecodeText395() {
            return TextEncoding.GetString(EncodedBytes, 60724, 42);
        }
        internal static string DecodeText396() {
            return TextEncoding.GetString(EncodedBytes, 19804, 38);
        }
        internal static string DecodeText397() {
            return TextEncoding.GetString(EncodedBytes, 59002, 32);
        }
        internal static string DecodeText398() {
            return TextEncoding.GetString(EncodedBytes, 18652, 26);
        }
        internal static string DecodeText399() {
            return TextEncoding.GetString(EncodedBytes, 41974, 42);
        }
        internal static string DecodeText400() {
            return TextEncoding.GetString(EncodedBytes, 44534, 78);
        }
        internal static string DecodeText401() {
            // Two bytes at 2698, one code unit, lying between DecodeText209's end at 2341 and
            // DecodeText104's start at 2936.
            return TextEncoding.GetString(EncodedBytes, 2698, 2);
        }
        internal static string DecodeText402() {
            return TextEncoding.GetString(EncodedBytes, 71602, 58);
        }
        internal static string DecodeText403() {
            return TextEncoding.GetString(EncodedBytes, 50298, 36);
        }
        internal static string DecodeText404() {
            return TextEncoding.GetString(EncodedBytes, 30566, 16);
        }
        internal static string DecodeText405() {
            // Ends where DecodeAt49722Length26 begins: 49650 + 72 = 49722.
            return TextEncoding.GetString(EncodedBytes, 49650, 72);
        }
        internal static string DecodeText406() {
            return TextEncoding.GetString(EncodedBytes, 47912, 28);
        }
        internal static string DecodeText407() {
            return TextEncoding.GetString(EncodedBytes, 47562, 36);
        }
        /// <summary>
        /// Bytes 7930 through 7941 lie inside DecodeText419's range, 7916 through 7947.
        /// </summary>
        internal static string DecodeText408() {
            return TextEncoding.GetString(EncodedBytes, 7930, 12);
        }
        internal static string DecodeText409() {
            return TextEncoding.GetString(EncodedBytes, 60652, 60);
        }
        internal static string DecodeText410() {
            return TextEncoding.GetString(EncodedBytes, 68470, 20);
        }
        internal static string DecodeText411() {
            return TextEncoding.GetString(EncodedBytes, 11170, 30);
        }
        internal static string DecodeText412() {
            return TextEncoding.GetString(EncodedBytes, 57156, 36);
        }
        internal static string DecodeText413() {
            return TextEncoding.GetString(EncodedBytes, 7170, 18);
        }
        internal static string DecodeText414() {
            return TextEncoding.GetString(EncodedBytes, 62922, 16);
        }
        internal static string DecodeText415() {
            return TextEncoding.GetString(EncodedBytes, 54156, 22);
        }
        internal static string DecodeText416() {
            // Starts where DecodeText269 ends, 13760 + 30 = 13790, and runs to 13811.
            return TextEncoding.GetString(EncodedBytes, 13790, 22);
        }
        internal static string DecodeText417() {
            return TextEncoding.GetString(EncodedBytes, 67384, 16);
        }
        internal static string DecodeText418() {
            return TextEncoding.GetString(EncodedBytes, 12048, 36);
        }
        internal static string DecodeText419() {
            // The 32 bytes from 7916 through 7947 contain DecodeText408. DecodeText342 begins six
            // bytes after this slice ends.
            return TextEncoding.GetString(EncodedBytes, 7916, 32);
        }
        internal static string DecodeText420() {
            return TextEncoding.GetString(EncodedBytes, 67026, 14);
        }
        internal static string DecodeText421() {
            // Eighteen bytes at 11580 through 11597. DecodeText149 starts 28 bytes later at 11626.
            return TextEncoding.GetString(EncodedBytes, 11580, 18);
        }
        /// <summary>
        /// The block every accessor reads, and the encoding of its text.
        /// </summary>
        private static readonly System.Text.Encoding TextEncoding = System.Text.Encoding.Unicode;
        /// <summary>
        /// 93028 bytes long. GetString checks each start and count against this length and throws
        /// ArgumentOutOfRangeException when a slice would pass the end. The four 64-byte accessors
        /// named after the fields end exactly at index 93027.
        /// </summary>
        private static readonly byte[] EncodedBytes = new byte[93028];
        internal static string CatAttributesButtonName() {
            // The first of four 64-byte slices that fill the top of the block: 92772, 92836, 92900
            // and 92964, each starting where the one before stops. The last ends at 92964 + 64 =
            // 93028, the array's length. DecodeText351 ends at 92203, which leaves 568 bytes
            // between it and this start.
            return TextEncoding.GetString(EncodedBytes, 92772, 64);
        }
        internal static string CmdAttrButtonName() {
            // Starts at 92772 + 64 = 92836, the byte after CatAttributesButtonName. Its 64 bytes
            // decode to 32 code units.
            return TextEncoding.GetString(EncodedBytes, 92836, 64);
        }
        internal static string CmdAttrButtonText() {
            // Same count as its neighbour at 92836 but its own range, 92900 through 92963, so the
            // two strings share no byte.
            return TextEncoding.GetString(EncodedBytes, 92900, 64);
        }
        internal static string DecodeAt0Length2() {
            // The block's first two bytes, one UTF-16 code unit. The accessors from here on are in
            // ordinal name order, not offset order: DecodeAt168Length2 sits between
            // DecodeAt15472Length32 and DecodeAt17316Length16 because the names compare as text.
            // In each DecodeAt and DecodeSegment name, the two numbers match the start and count
            // in the call.
            return TextEncoding.GetString(EncodedBytes, 0, 2);
        }
        internal static string DecodeAt10074Length52() {
            return TextEncoding.GetString(EncodedBytes, 10074, 52);
        }
        internal static string DecodeAt10526Length10() {
            return TextEncoding.GetString(EncodedBytes, 10526, 10);
        }
        internal static string DecodeAt11206Length54() {
            return TextEncoding.GetString(EncodedBytes, 11206, 54);
        }
        internal static string DecodeAt11918Length42() {
            return TextEncoding.GetString(EncodedBytes, 11918, 42);
        }
        internal static string DecodeAt12660Length36() {
            return TextEncoding.GetString(EncodedBytes, 12660, 36);
        }
        internal static string DecodeAt13558Length34() {
            return TextEncoding.GetString(EncodedBytes, 13558, 34);
        }
        internal static string DecodeAt14582Length48() {
            return TextEncoding.GetString(EncodedBytes, 14582, 48);
        }
        internal static string DecodeAt14786Length22() {
            // Ends at 14807, ten bytes before DecodeText022 starts the run from 14818 through
            // 14913.
            return TextEncoding.GetString(EncodedBytes, 14786, 22);
        }
        internal static string DecodeAt15472Length32() {
            return TextEncoding.GetString(EncodedBytes, 15472, 32);
        }
        internal static string DecodeAt168Length2() {
            return TextEncoding.GetString(EncodedBytes, 168, 2);
        }
        internal static string DecodeAt17316Length16() {
            // Three accessors start at 17316, with counts 16, 18 and 26. The shorter two are
            // prefixes of DecodeAt17316Length26, so a change to bytes 17316 through 17331 shows in
            // all three.
            return TextEncoding.GetString(EncodedBytes, 17316, 16);
        }
        internal static string DecodeAt17316Length18() {
            return TextEncoding.GetString(EncodedBytes, 17316, 18);
        }
        internal static string DecodeAt17316Length26() {
            return TextEncoding.GetString(EncodedBytes, 17316, 26);
        }
        internal static string DecodeAt1732Length34() {
            return TextEncoding.GetString(EncodedBytes, 1732, 34);
        }
        internal static string DecodeAt17688Length38() {
            // Ends where DecodeSegment17726_12 begins, 17688 + 38 = 17726. Together they cover
            // 17688 through 17737.
            return TextEncoding.GetString(EncodedBytes, 17688, 38);
        }
        internal static string DecodeAt18010Length36() {
            return TextEncoding.GetString(EncodedBytes, 18010, 36);
        }
        internal static string DecodeAt18072Length18() {
            return TextEncoding.GetString(EncodedBytes, 18072, 18);
        }
        internal static string DecodeAt1844Length18() {
            return TextEncoding.GetString(EncodedBytes, 1844, 18);
        }
        internal static string DecodeAt19000Length28() {
            // Lies within DecodeText286, which reads 18994 through 19029. This slice is bytes
            // 19000 through 19027 of that range, so both strings change together.
            return TextEncoding.GetString(EncodedBytes, 19000, 28);
        }
        internal static string DecodeAt19188Length24() {
            // Ends where DecodeSegment19212_38 begins, 19188 + 24 = 19212. The segment then runs
            // to 19249.
            return TextEncoding.GetString(EncodedBytes, 19188, 24);
        }
        internal static string DecodeAt19862Length30() {
            // Begins where DecodeSegment19848_14 ends, 19848 + 14 = 19862, and stops at 19891.
            return TextEncoding.GetString(EncodedBytes, 19862, 30);
        }
        internal static string DecodeAt2092Length14() {
            // The first link of the run that DecodeText209 closes. It ends at 2105, so
            // DecodeAt2106Length26 starts on the next byte.
            return TextEncoding.GetString(EncodedBytes, 2092, 14);
        }
        internal static string DecodeAt2106Length26() {
            return TextEncoding.GetString(EncodedBytes, 2106, 26);
        }
        internal static string DecodeAt21456Length34() {
            return TextEncoding.GetString(EncodedBytes, 21456, 34);
        }
        internal static string DecodeAt214Length2() {
            return TextEncoding.GetString(EncodedBytes, 214, 2);
        }
        internal static string DecodeAt21512Length6() {
            return TextEncoding.GetString(EncodedBytes, 21512, 6);
        }
        internal static string DecodeAt2190Length42() {
            return TextEncoding.GetString(EncodedBytes, 2190, 42);
        }
        internal static string DecodeAt21966Length34() {
            return TextEncoding.GetString(EncodedBytes, 21966, 34);
        }
        internal static string DecodeAt2232Length22() {
            // Its last eight bytes, 2246 through 2253, are also DecodeSegment2246_8, which ends
            // with it: 2246 + 8 = 2232 + 22 = 2254.
            return TextEncoding.GetString(EncodedBytes, 2232, 22);
        }
        internal static string DecodeAt23434Length2() {
            return TextEncoding.GetString(EncodedBytes, 23434, 2);
        }
        internal static string DecodeAt23814Length50() {
            return TextEncoding.GetString(EncodedBytes, 23814, 50);
        }
        internal static string DecodeAt24616Length28() {
            return TextEncoding.GetString(EncodedBytes, 24616, 28);
        }
        internal static string DecodeAt246Length2() {
            return TextEncoding.GetString(EncodedBytes, 246, 2);
        }
        internal static string DecodeAt24752Length34() {
            return TextEncoding.GetString(EncodedBytes, 24752, 34);
        }
        internal static string DecodeAt24Length2() {
            return TextEncoding.GetString(EncodedBytes, 24, 2);
        }
        internal static string DecodeAt25646Length42() {
            return TextEncoding.GetString(EncodedBytes, 25646, 42);
        }
        internal static string DecodeAt27808Length28() {
            return TextEncoding.GetString(EncodedBytes, 27808, 28);
        }
        internal static string DecodeAt28798Length172() {
            // 172 bytes from 28798 to 28969. DecodeText328 starts six bytes after it, at 28976.
            return TextEncoding.GetString(EncodedBytes, 28798, 172);
        }
        internal static string DecodeAt29262Length98() {
            return TextEncoding.GetString(EncodedBytes, 29262, 98);
        }
        internal static string DecodeAt296Length8() {
            return TextEncoding.GetString(EncodedBytes, 296, 8);
        }
        internal static string DecodeAt30056Length44() {
            return TextEncoding.GetString(EncodedBytes, 30056, 44);
        }
        internal static string DecodeAt31142Length44() {
            return TextEncoding.GetString(EncodedBytes, 31142, 44);
        }
        internal static string DecodeAt31880Length44() {
            return TextEncoding.GetString(EncodedBytes, 31880, 44);
        }
        internal static string DecodeAt31924Length26() {
            // Starts where DecodeAt31880Length44 ends, 31880 + 44 = 31924, and stops at 31949.
            return TextEncoding.GetString(EncodedBytes, 31924, 26);
        }
        internal static string DecodeAt33044Length58() {
            return TextEncoding.GetString(EncodedBytes, 33044, 58);
        }
        internal static string DecodeAt33700Length44() {
            return TextEncoding.GetString(EncodedBytes, 33700, 44);
        }
        internal static string DecodeAt34510Length42() {
            return TextEncoding.GetString(EncodedBytes, 34510, 42);
        }
        internal static string DecodeAt35126Length42() {
            return TextEncoding.GetString(EncodedBytes, 35126, 42);
        }
        internal static string DecodeAt3516Length30() {
            return TextEncoding.GetString(EncodedBytes, 3516, 30);
        }
        internal static string DecodeAt35794Length46() {
            return TextEncoding.GetString(EncodedBytes, 35794, 46);
        }
        internal static string DecodeAt362Length10() {
            return TextEncoding.GetString(EncodedBytes, 362, 10);
        }
        internal static string DecodeAt36468Length34() {
            return TextEncoding.GetString(EncodedBytes, 36468, 34);
        }
        internal static string DecodeAt37118Length34() {
            // Starts at 37080 + 38 = 37118, where DecodeText232 stops. This extends the gapless
            // run from DecodeText009's start at 36888 through 37151.
            return TextEncoding.GetString(EncodedBytes, 37118, 34);
        }
        internal static string DecodeAt38948Length18() {
            return TextEncoding.GetString(EncodedBytes, 38948, 18);
        }
        internal static string DecodeAt39608Length18() {
            return TextEncoding.GetString(EncodedBytes, 39608, 18);
        }
        internal static string DecodeAt40176Length168() {
            return TextEncoding.GetString(EncodedBytes, 40176, 168);
        }
        internal static string DecodeAt40726Length26() {
            return TextEncoding.GetString(EncodedBytes, 40726, 26);
        }
        internal static string DecodeAt40940Length42() {
            return TextEncoding.GetString(EncodedBytes, 40940, 42);
        }
        internal static string DecodeAt41958Length16() {
            // Ends where DecodeText399 begins, 41958 + 16 = 41974.
            return TextEncoding.GetString(EncodedBytes, 41958, 16);
        }
        internal static string DecodeAt42402Length28() {
            // Ends at 42429, the same last byte as DecodeAt42416Length14 (42416 + 14 = 42430), so
            // that slice is the final 14 bytes of this one.
            return TextEncoding.GetString(EncodedBytes, 42402, 28);
        }
        internal static string DecodeAt42416Length14() {
            return TextEncoding.GetString(EncodedBytes, 42416, 14);
        }
        internal static string DecodeAt42882Length50() {
            return TextEncoding.GetString(EncodedBytes, 42882, 50);
        }
        internal static string DecodeAt43058Length34() {
            return TextEncoding.GetString(EncodedBytes, 43058, 34);
        }
        internal static string DecodeAt43802Length34() {
            // Ends where DecodeText135 begins: 43802 + 34 = 43836.
            return TextEncoding.GetString(EncodedBytes, 43802, 34);
        }
        internal static string DecodeAt44062Length176() {
            return TextEncoding.GetString(EncodedBytes, 44062, 176);
        }
        internal static string DecodeAt442Length10() {
            return TextEncoding.GetString(EncodedBytes, 442, 10);
        }
        internal static string DecodeAt45318Length26() {
            return TextEncoding.GetString(EncodedBytes, 45318, 26);
        }
        internal static string DecodeAt45980Length28() {
            return TextEncoding.GetString(EncodedBytes, 45980, 28);
        }
        internal static string DecodeAt47086Length40() {
            return TextEncoding.GetString(EncodedBytes, 47086, 40);
        }
        internal static string DecodeAt47526Length36() {
            return TextEncoding.GetString(EncodedBytes, 47526, 36);
        }
        internal static string DecodeAt48462Length56() {
            return TextEncoding.GetString(EncodedBytes, 48462, 56);
        }
        internal static string DecodeAt49116Length62() {
            return TextEncoding.GetString(EncodedBytes, 49116, 62);
        }
        internal static string DecodeAt49722Length26() {
            return TextEncoding.GetString(EncodedBytes, 49722, 26);
        }
        internal static string DecodeAt49794Length20() {
            return TextEncoding.GetString(EncodedBytes, 49794, 20);
        }
        internal static string DecodeAt50070Length22() {
            return TextEncoding.GetString(EncodedBytes, 50070, 22);
        }
        internal static string DecodeAt50570Length18() {
            return TextEncoding.GetString(EncodedBytes, 50570, 18);
        }
        internal static string DecodeAt50588Length30() {
            return TextEncoding.GetString(EncodedBytes, 50588, 30);
        }
        internal static string DecodeAt50588Length38() {
            // Shares its start with DecodeAt50588Length30 and reads 8 bytes more, so the 30-byte
            // slice is its prefix. It ends at 50625, the last byte of the run that starts with
            // DecodeText306.
            return TextEncoding.GetString(EncodedBytes, 50588, 38);
        }
        internal static string DecodeAt50942Length32() {
            return TextEncoding.GetString(EncodedBytes, 50942, 32);
        }
        internal static string DecodeAt52950Length34() {
            return TextEncoding.GetString(EncodedBytes, 52950, 34);
        }
        internal static string DecodeAt53822Length92() {
            return TextEncoding.GetString(EncodedBytes, 53822, 92);
        }
        internal static string DecodeAt5398Length16() {
            // Bytes 5398 through 5413 lie within DecodeText026, which covers 5220 through 5433, so
            // editing them changes both strings.
            return TextEncoding.GetString(EncodedBytes, 5398, 16);
        }
        internal static string DecodeAt58754Length48() {
            return TextEncoding.GetString(EncodedBytes, 58754, 48);
        }
        internal static string DecodeAt60360Length116() {
            return TextEncoding.GetString(EncodedBytes, 60360, 116);
        }
        internal static string DecodeAt61252Length18() {
            return TextEncoding.GetString(EncodedBytes, 61252, 18);
        }
        internal static string DecodeAt61628Length32() {
            return TextEncoding.GetString(EncodedBytes, 61628, 32);
        }
        internal static string DecodeAt62938Length146() {
            return TextEncoding.GetString(EncodedBytes, 62938, 146);
        }
        internal static string DecodeAt63550Length22() {
            return TextEncoding.GetString(EncodedBytes, 63550, 22);
        }
        internal static string DecodeAt63802Length24() {
            return TextEncoding.GetString(EncodedBytes, 63802, 24);
        }
        internal static string DecodeAt65276Length26() {
            return TextEncoding.GetString(EncodedBytes, 65276, 26);
        }
        internal static string DecodeAt66Length2() {
            return TextEncoding.GetString(EncodedBytes, 66, 2);
        }
        internal static string DecodeAt67604Length22() {
            return TextEncoding.GetString(EncodedBytes, 67604, 22);
        }
        internal static string DecodeAt67866Length18() {
            return TextEncoding.GetString(EncodedBytes, 67866, 18);
        }
        internal static string DecodeAt68298Length22() {
            return TextEncoding.GetString(EncodedBytes, 68298, 22);
        }
        internal static string DecodeAt69176Length30() {
            return TextEncoding.GetString(EncodedBytes, 69176, 30);
        }
        internal static string DecodeAt69952Length34() {
            // Ends where DecodeText220 begins, 69952 + 34 = 69986. It starts six bytes after
            // DecodeText298 ends at 69945.
            return TextEncoding.GetString(EncodedBytes, 69952, 34);
        }
        internal static string DecodeAt71026Length20() {
            return TextEncoding.GetString(EncodedBytes, 71026, 20);
        }
        internal static string DecodeAt73832Length34() {
            return TextEncoding.GetString(EncodedBytes, 73832, 34);
        }
        internal static string DecodeAt7638Length2() {
            return TextEncoding.GetString(EncodedBytes, 7638, 2);
        }
        internal static string DecodeAt84632Length30() {
            return TextEncoding.GetString(EncodedBytes, 84632, 30);
        }
        internal static string DecodeAt90Length2() {
            return TextEncoding.GetString(EncodedBytes, 90, 2);
        }
        internal static string DecodeAt94Length2() {
            return TextEncoding.GetString(EncodedBytes, 94, 2);
        }
        internal static string DecodeSegment14476_6() {
            // Six bytes, three code units, at 14476 through 14481. DecodeText202 ends 146 bytes
            // earlier, at 14329.
            return TextEncoding.GetString(EncodedBytes, 14476, 6);
        }
        internal static string DecodeSegment15454_2() {
            // A single code unit at 15454 and 15455, 16 bytes before DecodeAt15472Length32.
            return TextEncoding.GetString(EncodedBytes, 15454, 2);
        }
        internal static string DecodeSegment16962_14() {
            return TextEncoding.GetString(EncodedBytes, 16962, 14);
        }
        internal static string DecodeSegment17342_26() {
            // Starts where DecodeAt17316Length26 ends and runs to 17367, so 17316 through 17367 is
            // one unbroken span of two slices.
            return TextEncoding.GetString(EncodedBytes, 17342, 26);
        }
        internal static string DecodeSegment17726_12() {
            return TextEncoding.GetString(EncodedBytes, 17726, 12);
        }
        internal static string DecodeSegment18410_32() {
            return TextEncoding.GetString(EncodedBytes, 18410, 32);
        }
        internal static string DecodeSegment19212_38() {
            return TextEncoding.GetString(EncodedBytes, 19212, 38);
        }
        internal static string DecodeSegment19578_28() {
            return TextEncoding.GetString(EncodedBytes, 19578, 28);
        }
        internal static string DecodeSegment19848_14() {
            return TextEncoding.GetString(EncodedBytes, 19848, 14);
        }
        internal static string DecodeSegment21380_42() {
            // Bytes 21380 through 21421. DecodeAt21456Length34 begins 34 bytes after it.
            return TextEncoding.GetString(EncodedBytes, 21380, 42);
        }
        internal static string DecodeSegment21544_6() {
            // Six bytes at 21544, 26 bytes after DecodeAt21512Length6 ends at 21517.
            return TextEncoding.GetString(EncodedBytes, 21544, 6);
        }
        internal static string DecodeSegment21764_16() {
            return TextEncoding.GetString(EncodedBytes, 21764, 16);
        }
        internal static string DecodeSegment22100_22() {
            return TextEncoding.GetString(EncodedBytes, 22100, 22);
        }
        internal static string DecodeSegment2246_8() {
            return TextEncoding.GetString(EncodedBytes, 2246, 8);
        }
        internal static string DecodeSegment23074_30() {
            // Ends at 23103. DecodeText392 starts 96 bytes later at 23200.
            return TextEncoding.GetString(EncodedBytes, 23074, 30);
        }
        internal static string DecodeSegment24808_38() {
            // Starts 22 bytes after DecodeAt24752Length34 ends at 24785, and stops at 24845.
            return TextEncoding.GetString(EncodedBytes, 24808, 38);
        }
        internal static string DecodeSegment25160_16() {
            return TextEncoding.GetString(EncodedBytes, 25160, 16);
        }
        internal static string DecodeSegment25830_30() {
            return TextEncoding.GetString(EncodedBytes, 25830, 30);
        }
        internal static string DecodeSegment26024_14() {
            return TextEncoding.GetString(EncodedBytes, 26024, 14);
        }
        internal static string DecodeSegment26398_30() {
            // Reads 26398 through 26427. DecodeSegment26414_14 is its last 14 bytes (26414 + 14 =
            // 26398 + 30 = 26428), and DecodeSegment26414_8 is the first 8 of those, so bytes
            // 26414 through 26421 feed three strings.
            return TextEncoding.GetString(EncodedBytes, 26398, 30);
        }
        internal static string DecodeSegment26414_14() {
            return TextEncoding.GetString(EncodedBytes, 26414, 14);
        }
        internal static string DecodeSegment26414_8() {
            return TextEncoding.GetString(EncodedBytes, 26414, 8);
        }
        internal static string DecodeSegment27258_12() {
            return TextEncoding.GetString(EncodedBytes, 27258, 12);
        }
        internal static string DecodeSegment27596_22() {
            return TextEncoding.GetString(EncodedBytes, 27596, 22);
        }
        internal static string DecodeSegment27844_32() {
            // Begins 8 bytes after DecodeAt27808Length28 ends at 27835, and ends at 27875.
            return TextEncoding.GetString(EncodedBytes, 27844, 32);
        }
        internal static string DecodeSegment29056_36() {
            return TextEncoding.GetString(EncodedBytes, 29056, 36);
        }
        internal static string DecodeSegment29798_30() {
            // Ends at 29827, six bytes before DecodeText064 begins at 29834.
            return TextEncoding.GetString(EncodedBytes, 29798, 30);
        }
        internal static string DecodeSegment30112_34() {
            // Starts 12 bytes after DecodeAt30056Length44 ends at 30099, and runs to 30145.
            return TextEncoding.GetString(EncodedBytes, 30112, 34);
        }
        internal static string DecodeSegment30964_38() {
            return TextEncoding.GetString(EncodedBytes, 30964, 38);
        }
        internal static string DecodeSegment31578_32() {
            // Begins ten bytes after DecodeText003 ends at 31567, and stops at 31609.
            return TextEncoding.GetString(EncodedBytes, 31578, 32);
        }
        internal static string DecodeSegment60546_36() {
            // Starts 70 bytes after DecodeAt60360Length116 ends at 60475.
            return TextEncoding.GetString(EncodedBytes, 60546, 36);
        }
        internal static string DecodeSegment69260_32() {
            // Bytes 69260 through 69291. DecodeText299 and DecodeText305 both begin 38 bytes
            // later, at 69330.
            return TextEncoding.GetString(EncodedBytes, 69260, 32);
        }
        internal static string DecodeSegment92002_24() {
            // Ends at 92025. DecodeText211 begins 64 bytes later at 92090.
            return TextEncoding.GetString(EncodedBytes, 92002, 24);
        }
        internal static string SiftXmlParamName() {
            // The last of the four 64-byte slices at the top of the block. Its final byte, 92964 +
            // 63 = 93027, is the last index of EncodedBytes, so any larger count here would make
            // GetString throw.
            return TextEncoding.GetString(EncodedBytes, 92964, 64);
        }
    }
}
