/*
 * Returns fixed pieces of text by decoding hard-coded byte ranges of one shared block as UTF-16
 * little-endian. Every accessor takes no arguments and passes its own start index and byte count
 * to Encoding.GetString on EncodedBytes, so each call builds a fresh string from whatever the
 * block holds at that moment. Many ranges nest, share an end or sit back to back, so one stretch
 * of bytes can feed several accessors at once. Static initializers set both fields before any
 * accessor reads them, and every range must end inside the 40266-byte block.
 */
using System.Text;

namespace App.Resources {
    internal sealed partial class StringTable {
        /// <summary>
        /// Each accessor decodes its own slice of EncodedBytes with TextEncoding and returns a new
        /// string on every call, because nothing is cached. Callers that read the same text in a
        /// loop pay for one decode per call. The two numbers in each accessor name must match the
        /// index and count passed to GetString. Both the names and the slices are the only link to
        /// the bytes, so keep them in step when either one changes.
        /// </summary>
        internal static string TextAt16868Len100() {
            // Encoding.GetString(bytes, index, count) throws ArgumentOutOfRangeException when
            // index + count runs past the array. This slice needs EncodedBytes to hold at least
            // 16868 + 100 = 16968 bytes.
            return TextEncoding.GetString(EncodedBytes,16868,100);
        }
        /// <summary>
        /// Bytes 37406..37471 decode to 33 code units. Text37382Len24 ends at 37406, so the two
        /// ranges sit back to back and shifting either one's edge moves bytes between them.
        /// </summary>
        internal static string TextAt37406Len66() {
            return TextEncoding.GetString(EncodedBytes,37406,66);
        }
        /// <summary>
        /// Covers 29956..29969, which decodes to 7 code units. No other accessor in this file reads
        /// any of these bytes, so a change here affects this result alone.
        /// </summary>
        internal static string TextAt29956Len14() {
            return TextEncoding.GetString(EncodedBytes,29956,14);
        }
        /// <summary>
        /// This slice ends at byte 28890 + 100 = 28990, which is exactly where TextAt28990Len14
        /// begins. The two slices sit back to back, so a length change here can push into the bytes
        /// of its neighbour.
        /// </summary>
        internal static string TextAt28890Len100() {
            // This is one link in an unbroken run. TextAt28818Len20 ends at 28838, Text28838Len28
            // ends at 28866, TextAt28866Len24 ends at 28890, and this slice then hands over to
            // TextAt28990Len14. Together these cover 28818..29003, so resizing any of them shifts
            // a boundary for its neighbours.
            return TextEncoding.GetString(EncodedBytes,28890,100);
        }
        internal static string TextAt27356Len74() {
            return TextEncoding.GetString(EncodedBytes,27356,74);
        }
        /// <summary>
        /// 106 bytes give 53 code units, read from 4974..5079. The nearest range below is
        /// TextAt4878Len46, which ends at 4924, so this slice shares nothing with its neighbours.
        /// </summary>
        internal static string TextAt4974Len106() {
            return TextEncoding.GetString(EncodedBytes,4974,106);
        }
        /// <summary>
        /// At 168 bytes this returns 84 code units from 23320..23487. TextAt23280Len40 ends where
        /// this begins, TextAt23488Len44 begins where it ends, and TextAt23532Len22 follows that.
        /// The four cover 23280..23553 with no gap.
        /// </summary>
        internal static string TextAt23320Len168() {
            return TextEncoding.GetString(EncodedBytes,23320,168);
        }
        /// <summary>
        /// Reads 20382..20447, 33 code units. TextAt20238Len66 ends at 20304, so the two 66-byte
        /// slices do not touch.
        /// </summary>
        internal static string TextAt20382Len66() {
            return TextEncoding.GetString(EncodedBytes,20382,66);
        }
        /// <summary>
        /// Two-byte slices like this one are the shortest in the table. Every length in this file
        /// is even, so offsets and lengths stay on even boundaries. Keep new entries on that
        /// pattern so they line up with the existing slices.
        /// </summary>
        internal static string TextAt12350Len2() {
            // Two bytes are exactly one UTF-16 code unit, so this returns a one-character string.
            // A character outside the Basic Multilingual Plane needs a surrogate pair, four bytes,
            // and cannot fit in a slice this short.
            return TextEncoding.GetString(EncodedBytes,12350,2);
        }
        internal static string TextAt13434Len2() {
            // Bytes 13434..13435 sit directly before TextAt13436Len80, which starts at 13436.
            // TextAt13480Len36 also ends with that longer slice at 13516.
            return TextEncoding.GetString(EncodedBytes,13434,2);
        }
        /// <summary>
        /// This slice covers bytes 512..521 and TextAt512Len2 covers 512..513, so the shorter text
        /// is read from the first bytes of this one. Rewriting bytes 512..513 changes both results.
        /// </summary>
        internal static string TextAt512Len10() {
            // Bytes 512..521 are read by three more accessors besides this one: TextAt512Len2
            // reads the first two, and Text498Len24 (498..521) and TextAt492Len30 (492..521) both
            // end at this same byte. A change to these 10 bytes reaches four results.
            return TextEncoding.GetString(EncodedBytes,512,10);
        }
        internal static string TextAt34972Len12() {
            // Covers 34972..34983. TextAt34960Len12 ends at 34972 and TextAt34984Len6 starts at
            // 34984, so the three slices read 34960..34989 back to back.
            return TextEncoding.GetString(EncodedBytes,34972,12);
        }
        internal static string TextAt34826Len30() {
            // 30 bytes, 15 code units, from 34826..34855. No other range in this file overlaps it.
            return TextEncoding.GetString(EncodedBytes,34826,30);
        }
        internal static string TextAt26870Len22() {
            return TextEncoding.GetString(EncodedBytes,26870,22);
        }
        internal static string TextAt34200Len34() {
            // Reads 34200..34233. TextAt34170Len4 ends at 34174, TextAt34174Len26 ends at 34200,
            // and this slice picks up there, so three accessors tile 34170..34233.
            return TextEncoding.GetString(EncodedBytes,34200,34);
        }
        internal static string TextAt2660Len18() {
            // 18 bytes give 9 code units. Text2620Len18 ends at 2638, 22 bytes before this start,
            // so the two same-length slices do not overlap.
            return TextEncoding.GetString(EncodedBytes,2660,18);
        }
        internal static string TextAt33404Len14() {
            // Ends at 33404 + 14 = 33418, where Text33418Len24 begins. TextAt33350Len38 ends at
            // 33388 and leaves a gap before this one.
            return TextEncoding.GetString(EncodedBytes,33404,14);
        }
        internal static string TextAt12482Len26() {
            // Covers 12482..12507. TextAt12470Len38 (12470 + 38) and TextAt12426Len82 (12426 + 82)
            // also end at 12508, so the last 26 bytes feed all three results.
            return TextEncoding.GetString(EncodedBytes,12482,26);
        }
        internal static string TextAt33034Len34() {
            return TextEncoding.GetString(EncodedBytes,33034,34);
        }
        internal static string TextAt20654Len24() {
            return TextEncoding.GetString(EncodedBytes,20654,24);
        }
        internal static string TextAt32478Len30() {
            // Starts at 32478, the byte where TextAt32470Len8 ends, so 32470..32507 is read by the
            // pair without a gap.
            return TextEncoding.GetString(EncodedBytes,32478,30);
        }
        internal static string TextAt32086Len20() {
            // Begins at 32086, the end of TextAt31992Len94 (31992 + 94). Together they read
            // 31992..32105.
            return TextEncoding.GetString(EncodedBytes,32086,20);
        }
        internal static string TextAt26098Len4() {
            // Four bytes are two code units. That is enough for one surrogate pair or two ordinary
            // characters.
            return TextEncoding.GetString(EncodedBytes,26098,4);
        }
        internal static string TextAt21966Len10() {
            // This slice is the last 10 bytes of TextAt21958Len18, since 21966 + 10 = 21958 + 18 =
            // 21976. Both results change if bytes 21966..21975 are rewritten.
            return TextEncoding.GetString(EncodedBytes,21966,10);
        }
        internal static string TextAt32798Len16() {
            return TextEncoding.GetString(EncodedBytes,32798,16);
        }
        internal static string TextAt22242Len14() {
            return TextEncoding.GetString(EncodedBytes,22242,14);
        }
        internal static string TextAt21958Len18() {
            // The longer partner of TextAt21966Len10. Its first 8 bytes, 21958..21965, are read by
            // no other accessor in this file.
            return TextEncoding.GetString(EncodedBytes,21958,18);
        }
        internal static string TextAt1072Len22() {
            return TextEncoding.GetString(EncodedBytes,1072,22);
        }
        internal static string TextAt12156Len16() {
            return TextEncoding.GetString(EncodedBytes,12156,16);
        }
        internal static string TextAt14028Len6() {
            // Six bytes decode to 3 code units. TextAt13974Len26 ends at 14000 and
            // TextAt14068Len38 starts at 14068, so this slice stands alone.
            return TextEncoding.GetString(EncodedBytes,14028,6);
        }
        internal static string TextAt27916Len12() {
            // Ends at 27928, the start of TextAt27928Len22. The two read 27916..27949 back to
            // back.
            return TextEncoding.GetString(EncodedBytes,27916,12);
        }
        internal static string TextAt23644Len26() {
            return TextEncoding.GetString(EncodedBytes,23644,26);
        }
        internal static string TextAt23060Len12() {
            return TextEncoding.GetString(EncodedBytes,23060,12);
        }
        internal static string TextAt24634Len68() {
            return TextEncoding.GetString(EncodedBytes,24634,68);
        }
        internal static string TextAt22802Len14() {
            return TextEncoding.GetString(EncodedBytes,22802,14);
        }
        internal static string TextAt21596Len66() {
            // 66 bytes, 33 code units, from 21596..21661. TextAt21688Len32 starts 26 bytes after
            // it ends.
            return TextEncoding.GetString(EncodedBytes,21596,66);
        }
        internal static string TextAt20238Len66() {
            // Reads 20238..20303. TextAt20124Len84 ends at 20208, which leaves 30 bytes between
            // them that no accessor here reads.
            return TextEncoding.GetString(EncodedBytes,20238,66);
        }
        internal static string TextAt18820Len64() {
            // Covers 18820..18883. TextAt18864Len20 is its last 20 bytes, because both end at
            // 18884, and TextAt18884Len26 starts at that byte.
            return TextEncoding.GetString(EncodedBytes,18820,64);
        }
        internal static string TextAt28540Len66() {
            // Ends at 28606, the same end as TextAt28584Len22 (28584 + 22). The shorter result is
            // the last 22 of these 66 bytes.
            return TextEncoding.GetString(EncodedBytes,28540,66);
        }
        internal static string TextAt14068Len38() {
            return TextEncoding.GetString(EncodedBytes,14068,38);
        }
        internal static string TextAt16622Len78() {
            // Covers 16622..16699. TextAt16666Len34 ends at 16700 as well, so it reads the last 34
            // of these 78 bytes.
            return TextEncoding.GetString(EncodedBytes,16622,78);
        }
        internal static string TextAt15274Len68() {
            // Covers 15274..15341. TextAt15318Len24 also ends at 15342 and reads the last 24
            // bytes.
            return TextEncoding.GetString(EncodedBytes,15274,68);
        }
        internal static string TextAt13894Len70() {
            // 70 bytes decode to 35 code units. TextAt13974Len26 starts 10 bytes after this ends
            // at 13964.
            return TextEncoding.GetString(EncodedBytes,13894,70);
        }
        internal static string TextAt12426Len82() {
            // Reads 12426..12507, 41 code units. Its last 26 bytes are shared with
            // TextAt12482Len26 and its last 38 with TextAt12470Len38.
            return TextEncoding.GetString(EncodedBytes,12426,82);
        }
        /// <summary>
        /// This slice ends at 10726 + 62 = 10788.
        /// </summary>
        internal static string TextAt10726Len62() {
            // Text10714Len12 ends at 10726, so it sits directly in front of this slice. Together
            // they read 10714..10787.
            return TextEncoding.GetString(EncodedBytes,10726,62);
        }
        internal static string TextAt9428Len32() {
            // Reads 9428..9459, which lies wholly inside TextAt9318Len144. Any edit here also
            // changes that longer result.
            return TextEncoding.GetString(EncodedBytes,9428,32);
        }
        /// <summary>
        /// This slice covers 9318..9461. The slices for TextAt9362Len22, TextAt9400Len18 and
        /// TextAt9428Len32 all start inside it, and TextAt9462Len16 starts at the byte right after
        /// it. Any edit to this range reaches several accessors.
        /// </summary>
        internal static string TextAt9318Len144() {
            // 144 bytes give 72 code units. TextAt9362Len22 reads 9362..9383 and TextAt9400Len18
            // reads 9400..9417, both inside this range.
            return TextEncoding.GetString(EncodedBytes,9318,144);
        }
        internal static string TextAt6314Len152() {
            // At 152 bytes this returns 76 code units from 6314..6465. Text6278Len28 ends at 6306,
            // 8 bytes before it.
            return TextEncoding.GetString(EncodedBytes,6314,152);
        }
        internal static string TextAt2750Len152() {
            // Covers 2750..2901. TextAt2794Len32 (2794..2825) and TextAt2838Len38 (2838..2875) lie
            // wholly inside it, so this slice shares bytes with both.
            return TextEncoding.GetString(EncodedBytes,2750,152);
        }
        internal static string TextAt13126Len80() {
            return TextEncoding.GetString(EncodedBytes,13126,80);
        }
        internal static string TextAt38618Len72() {
            // Ends at 38618 + 72 = 38690, where TextAt38690Len8 starts. The pair covers
            // 38618..38697.
            return TextEncoding.GetString(EncodedBytes,38618,72);
        }
        internal static string TextAt37484Len92() {
            return TextEncoding.GetString(EncodedBytes,37484,92);
        }
        internal static string TextAt36168Len90() {
            // 90 bytes, 45 code units, from 36168..36257.
            return TextEncoding.GetString(EncodedBytes,36168,90);
        }
        internal static string TextAt2942Len32() {
            return TextEncoding.GetString(EncodedBytes,2942,32);
        }
        internal static string TextAt27614Len20() {
            // Ends at 27634, the start of TextAt27634Len14. The two read 27614..27647 back to
            // back.
            return TextEncoding.GetString(EncodedBytes,27614,20);
        }
        /// <summary>
        /// This slice and TextAt26596Len30 start at the same byte. These 14 bytes are the first 14
        /// of that longer slice, so both accessors change together if bytes 26596..26609 are
        /// rewritten.
        /// </summary>
        internal static string TextAt26596Len14() {
            return TextEncoding.GetString(EncodedBytes,26596,14);
        }
        internal static string TextAt9462Len16() {
            return TextEncoding.GetString(EncodedBytes,9462,16);
        }
        internal static string TextAt26596Len30() {
            // Reads 26596..26625. TextAt26564Len22 ends at 26586, 10 bytes before this start.
            return TextEncoding.GetString(EncodedBytes,26596,30);
        }
        /// <summary>
        /// This slice (25576..25593) and TextAt25594Len20 (25594..25613) sit back to back. Together
        /// they cover exactly the same bytes as TextAt25576Len38, because 18 + 20 = 38 and 25576 +
        /// 38 = 25614.
        /// </summary>
        internal static string TextAt25576Len18() {
            return TextEncoding.GetString(EncodedBytes,25576,18);
        }
        internal static string TextAt25594Len20() {
            return TextEncoding.GetString(EncodedBytes,25594,20);
        }
        /// <summary>
        /// This slice spans the two slices read by TextAt25576Len18 and TextAt25594Len20. Editing
        /// either one changes this result as well.
        /// </summary>
        internal static string TextAt25576Len38() {
            return TextEncoding.GetString(EncodedBytes,25576,38);
        }
        internal static string TextAt25054Len22() {
            return TextEncoding.GetString(EncodedBytes,25054,22);
        }
        /// <summary>
        /// This slice ends at 2186 + 34 = 2220. TextAt2190Len18 and TextAt2190Len28 begin 4 bytes
        /// in and end inside it, at 2208 and 2218.
        /// </summary>
        internal static string TextAt2186Len34() {
            return TextEncoding.GetString(EncodedBytes,2186,34);
        }
        internal static string TextAt28702Len22() {
            // Covers 28702..28723. TextAt28696Len28 ends at the same byte, 28724, and
            // TextAt28724Len34 starts there, so 28696..28757 is read without a gap.
            return TextEncoding.GetString(EncodedBytes,28702,22);
        }
        internal static string TextAt1854Len44() {
            return TextEncoding.GetString(EncodedBytes,1854,44);
        }
        internal static string TextAt28070Len42() {
            // Starts at 28070, the end of TextAt28062Len8, so the pair reads 28062..28111 in one
            // unbroken run.
            return TextEncoding.GetString(EncodedBytes,28070,42);
        }
        internal static string TextAt10944Len16() {
            return TextEncoding.GetString(EncodedBytes,10944,16);
        }
        internal static string TextAt602Len16() {
            // Reads 602..617. TextAt618Len24 starts at 618 and ends at 642, where TextAt642Len40
            // starts, so the three tile 602..681.
            return TextEncoding.GetString(EncodedBytes,602,16);
        }
        internal static string TextAt338Len26() {
            return TextEncoding.GetString(EncodedBytes,338,26);
        }
        /// <summary>
        /// This slice and TextAt5448Len28 share their first 10 bytes. TextAt5442Len34 also ends at
        /// 5476, the same byte where TextAt5448Len28 ends.
        /// </summary>
        internal static string TextAt5448Len10() {
            return TextEncoding.GetString(EncodedBytes,5448,10);
        }
        internal static string TextAt40166Len12() {
            // Covers 40166..40177. TextAt40118Len24 ends at 40142 and TextAt40142Len24 ends at
            // 40166, so three accessors read 40118..40177 back to back.
            return TextEncoding.GetString(EncodedBytes,40166,12);
        }
        internal static string TextAt11322Len18() {
            return TextEncoding.GetString(EncodedBytes,11322,18);
        }
        internal static string TextAt3444Len14() {
            return TextEncoding.GetString(EncodedBytes,3444,14);
        }
        internal static string TextAt39924Len28() {
            return TextEncoding.GetString(EncodedBytes,39924,28);
        }
        internal static string TextAt7940Len22() {
            return TextEncoding.GetString(EncodedBytes,7940,22);
        }
        internal static string TextAt22148Len28() {
            return TextEncoding.GetString(EncodedBytes,22148,28);
        }
        internal static string TextAt27882Len18() {
            // Reads 27882..27899. TextAt27834Len24 ends at 27858 and TextAt27728Len106 ends at
            // 27834, so those two are back to back but this slice is not joined to them.
            return TextEncoding.GetString(EncodedBytes,27882,18);
        }
        internal static string TextAt39232Len24() {
            // Ends at 39256, the start of TextAt39256Len32. The pair covers 39232..39287.
            return TextEncoding.GetString(EncodedBytes,39232,24);
        }
        internal static string TextAt38356Len14() {
            return TextEncoding.GetString(EncodedBytes,38356,14);
        }
        internal static string TextAt38212Len16() {
            return TextEncoding.GetString(EncodedBytes,38212,16);
        }
        internal static string TextAt12616Len20() {
            return TextEncoding.GetString(EncodedBytes,12616,20);
        }
        internal static string TextAt1498Len14() {
            // Ends at 1512. Both TextAt1512Len20 and Text1512Len16 start at that byte, so all
            // three touch at the same boundary.
            return TextEncoding.GetString(EncodedBytes,1498,14);
        }
        internal static string TextAt26Len2() {
            // Reads 26..27, the second half of TextAt24Len4. TextAt24Len2 reads the first half, so
            // this result and that one together hold the same bytes as TextAt24Len4.
            return TextEncoding.GetString(EncodedBytes,26,2);
        }
        internal static string TextAt37292Len14() {
            // Ends at 37306, where TextAt37306Len52 begins. The pair reads 37292..37357.
            return TextEncoding.GetString(EncodedBytes,37292,14);
        }
        internal static string TextAt37028Len30() {
            // Starts at 37028, the end of TextAt36998Len30. The two 30-byte slices read
            // 36998..37057 in sequence.
            return TextEncoding.GetString(EncodedBytes,37028,30);
        }
        internal static string TextAt36680Len18() {
            // Last link in a run: TextAt36594Len26 ends at 36620, TextAt36620Len34 ends at 36654,
            // TextAt36654Len26 ends at 36680, and this slice reads 36680..36697. Four accessors
            // tile 36594..36697.
            return TextEncoding.GetString(EncodedBytes,36680,18);
        }
        internal static string TextAt1266Len28() {
            return TextEncoding.GetString(EncodedBytes,1266,28);
        }
        internal static string TextAt36294Len30() {
            return TextEncoding.GetString(EncodedBytes,36294,30);
        }
        internal static string TextAt35822Len16() {
            return TextEncoding.GetString(EncodedBytes,35822,16);
        }
        internal static string TextAt35632Len32() {
            return TextEncoding.GetString(EncodedBytes,35632,32);
        }
        /// <summary>
        /// This slice ends at 35292 + 40 = 35332, the same end as TextAt35298Len34, which starts 6
        /// bytes later. The shorter result is read from the last 34 bytes of this one.
        /// TextAt35332Len48 starts at byte 35332.
        /// </summary>
        internal static string TextAt35292Len40() {
            return TextEncoding.GetString(EncodedBytes,35292,40);
        }
        /// <summary>
        /// This slice is the tail of TextAt35292Len40, because 35298 + 34 = 35332. The pair must
        /// keep sharing that end byte for both to stay in step.
        /// </summary>
        internal static string TextAt35298Len34() {
            return TextEncoding.GetString(EncodedBytes,35298,34);
        }
        internal static string TextAt8028Len14() {
            // Ends at 8042, the first byte of TextAt8042Len26. The pair reads 8028..8067.
            return TextEncoding.GetString(EncodedBytes,8028,14);
        }
        internal static string TextAt34588Len28() {
            return TextEncoding.GetString(EncodedBytes,34588,28);
        }
        internal static string TextAt7174Len34() {
            // Ends at 7208, where TextAt7208Len36 begins. Together they read 7174..7243.
            return TextEncoding.GetString(EncodedBytes,7174,34);
        }
        internal static string TextAt36620Len34() {
            // Part of the run from 36594 to 36697. It starts at the end of TextAt36594Len26 and
            // ends where TextAt36654Len26 starts.
            return TextEncoding.GetString(EncodedBytes,36620,34);
        }
        internal static string TextAt5934Len28() {
            return TextEncoding.GetString(EncodedBytes,5934,28);
        }
        internal static string TextAt5442Len34() {
            // Starts at 5442, where TextAt5402Len40 ends, and ends at 5476, where TextAt5476Len18
            // starts. TextAt5448Len28 is its last 28 bytes.
            return TextEncoding.GetString(EncodedBytes,5442,34);
        }
        internal static string TextAt5448Len28() {
            return TextEncoding.GetString(EncodedBytes,5448,28);
        }
        internal static string TextAt32664Len36() {
            return TextEncoding.GetString(EncodedBytes,32664,36);
        }
        /// <summary>
        /// Both this slice and TextAt18618Len32 end at byte 18650 (18612 + 38 and 18618 + 32). The
        /// same pattern of a 6-byte shorter offset with an equal end recurs through the table.
        /// </summary>
        internal static string TextAt18612Len38() {
            return TextEncoding.GetString(EncodedBytes,18612,38);
        }
        internal static string TextAt18618Len32() {
            return TextEncoding.GetString(EncodedBytes,18618,32);
        }
        internal static string TextAt36788Len14() {
            // Starts at 36788, the end of Text36754Len34. It ends at 36802, where TextAt36802Len36
            // begins, so three slices cover 36754..36837.
            return TextEncoding.GetString(EncodedBytes,36788,14);
        }
        internal static string TextAt16666Len34() {
            return TextEncoding.GetString(EncodedBytes,16666,34);
        }
        internal static string TextAt30916Len20() {
            // Ends at 30936, the start of TextAt30936Len68. Together they read 30916..31003.
            return TextEncoding.GetString(EncodedBytes,30916,20);
        }
        internal static string TextAt4752Len26() {
            return TextEncoding.GetString(EncodedBytes,4752,26);
        }
        internal static string TextAt30626Len38() {
            return TextEncoding.GetString(EncodedBytes,30626,38);
        }
        internal static string TextAt29886Len22() {
            return TextEncoding.GetString(EncodedBytes,29886,22);
        }
        internal static string TextAt2190Len18() {
            return TextEncoding.GetString(EncodedBytes,2190,18);
        }
        internal static string TextAt232Len50() {
            // Begins at 232, where TextAt216Len16 ends. The pair covers 216..281 and decodes 33
            // code units in all.
            return TextEncoding.GetString(EncodedBytes,232,50);
        }
        internal static string TextAt28696Len28() {
            return TextEncoding.GetString(EncodedBytes,28696,28);
        }
        internal static string TextAt36136Len12() {
            // Starts at 36136, the end of TextAt36086Len50, so the pair reads 36086..36147 without
            // a gap.
            return TextEncoding.GetString(EncodedBytes,36136,12);
        }
        internal static string TextAt15318Len24() {
            return TextEncoding.GetString(EncodedBytes,15318,24);
        }
        internal static string TextAt27634Len14() {
            return TextEncoding.GetString(EncodedBytes,27634,14);
        }
        internal static string TextAt38256Len16() {
            return TextEncoding.GetString(EncodedBytes,38256,16);
        }
        /// <summary>
        /// This slice ends at 27074 + 26 = 27100, the same end as TextAt27080Len20.
        /// </summary>
        internal static string TextAt27074Len26() {
            return TextEncoding.GetString(EncodedBytes,27074,26);
        }
        internal static string TextAt27080Len20() {
            return TextEncoding.GetString(EncodedBytes,27080,20);
        }
        internal static string TextAt19814Len14() {
            // Starts at 19814, where TextAt19796Len18 ends. The two read 19796..19827.
            return TextEncoding.GetString(EncodedBytes,19814,14);
        }
        internal static string TextAt9362Len22() {
            // Reads 9362..9383, inside TextAt9318Len144.
            return TextEncoding.GetString(EncodedBytes,9362,22);
        }
        /// <summary>
        /// This slice ends at 25348 + 22 = 25370, matching TextAt25354Len16. The shorter text comes
        /// from the last 16 of these 22 bytes.
        /// </summary>
        internal static string TextAt25348Len22() {
            return TextEncoding.GetString(EncodedBytes,25348,22);
        }
        internal static string TextAt25354Len16() {
            return TextEncoding.GetString(EncodedBytes,25354,16);
        }
        internal static string TextAt29846Len14() {
            // Starts at 29846, the end of TextAt29806Len40 (29806 + 40). The pair reads
            // 29806..29859.
            return TextEncoding.GetString(EncodedBytes,29846,14);
        }
        internal static string TextAt9400Len18() {
            // Reads 9400..9417, inside TextAt9318Len144.
            return TextEncoding.GetString(EncodedBytes,9400,18);
        }
        /// <summary>
        /// This slice ends at 24846 + 32 = 24878, matching TextAt24852Len26.
        /// </summary>
        internal static string TextAt24846Len32() {
            return TextEncoding.GetString(EncodedBytes,24846,32);
        }
        internal static string TextAt24852Len26() {
            return TextEncoding.GetString(EncodedBytes,24852,26);
        }
        internal static string TextAt35264Len28() {
            // Ends at 35292, where TextAt35292Len40 starts. With TextAt35332Len48 following that,
            // the chain covers 35264..35379.
            return TextEncoding.GetString(EncodedBytes,35264,28);
        }
        /// <summary>
        /// This slice ends at 23776 + 42 = 23818, matching TextAt23782Len36.
        /// </summary>
        internal static string TextAt23776Len42() {
            return TextEncoding.GetString(EncodedBytes,23776,42);
        }
        internal static string TextAt23782Len36() {
            return TextEncoding.GetString(EncodedBytes,23782,36);
        }
        internal static string TextAt2526Len12() {
            return TextEncoding.GetString(EncodedBytes,2526,12);
        }
        internal static string TextAt2838Len38() {
            return TextEncoding.GetString(EncodedBytes,2838,38);
        }
        /// <summary>
        /// This slice ends at 22282 + 36 = 22318, matching TextAt22288Len30.
        /// </summary>
        internal static string TextAt22282Len36() {
            return TextEncoding.GetString(EncodedBytes,22282,36);
        }
        internal static string TextAt22288Len30() {
            return TextEncoding.GetString(EncodedBytes,22288,30);
        }
        internal static string TextAt2794Len32() {
            return TextEncoding.GetString(EncodedBytes,2794,32);
        }
        internal static string TextAt21232Len30() {
            // Starts at 21232, the end of TextAt21182Len50. The two read 21182..21261 back to
            // back.
            return TextEncoding.GetString(EncodedBytes,21232,30);
        }
        internal static string TextAt618Len24() {
            // Reads 618..641, the middle link of the run from 602 to 681.
            return TextEncoding.GetString(EncodedBytes,618,24);
        }
        internal static string TextAt8462Len12() {
            return TextEncoding.GetString(EncodedBytes,8462,12);
        }
        /// <summary>
        /// This slice and TextAt20654Len24 share their first 24 bytes.
        /// </summary>
        internal static string TextAt20654Len38() {
            return TextEncoding.GetString(EncodedBytes,20654,38);
        }
        /// <summary>
        /// This slice ends at 19648 + 30 = 19678, matching TextAt19654Len24.
        /// </summary>
        internal static string TextAt19648Len30() {
            return TextEncoding.GetString(EncodedBytes,19648,30);
        }
        internal static string TextAt19654Len24() {
            return TextEncoding.GetString(EncodedBytes,19654,24);
        }
        internal static string TextAt14986Len14() {
            return TextEncoding.GetString(EncodedBytes,14986,14);
        }
        internal static string TextAt19072Len40() {
            return TextEncoding.GetString(EncodedBytes,19072,40);
        }
        internal static string TextAt18220Len28() {
            // Starts at 18220, the end of TextAt18184Len36. Together they read 18184..18247.
            return TextEncoding.GetString(EncodedBytes,18220,28);
        }
        internal static string TextAt6250Len22() {
            return TextEncoding.GetString(EncodedBytes,6250,22);
        }
        internal static string TextAt34960Len12() {
            return TextEncoding.GetString(EncodedBytes,34960,12);
        }
        internal static string TextAt12470Len38() {
            return TextEncoding.GetString(EncodedBytes,12470,38);
        }
        internal static string TextAt29074Len16() {
            return TextEncoding.GetString(EncodedBytes,29074,16);
        }
        internal static string TextAt28818Len20() {
            return TextEncoding.GetString(EncodedBytes,28818,20);
        }
        internal static string TextAt13728Len16() {
            // Starts at 13728, where TextAt13692Len36 ends, so the pair covers 13692..13743.
            return TextEncoding.GetString(EncodedBytes,13728,16);
        }
        /// <summary>
        /// This slice ends at 16130 + 48 = 16178, matching TextAt16136Len42.
        /// </summary>
        internal static string TextAt16130Len48() {
            return TextEncoding.GetString(EncodedBytes,16130,48);
        }
        internal static string TextAt16136Len42() {
            return TextEncoding.GetString(EncodedBytes,16136,42);
        }
        internal static string TextAt15392Len14() {
            return TextEncoding.GetString(EncodedBytes,15392,14);
        }
        internal static string TextAt5670Len36() {
            // Reads 5670..5705. TextAt5706Len4 starts at 5706 and TextAt5710Len20 at 5710, so
            // three slices tile 5670..5729.
            return TextEncoding.GetString(EncodedBytes,5670,36);
        }
        /// <summary>
        /// This slice ends at 14940 + 46 = 14986, matching TextAt14946Len40. TextAt14986Len14
        /// begins at that same byte, so the three slices cover 14940..14999 with no gap.
        /// </summary>
        internal static string TextAt14940Len46() {
            return TextEncoding.GetString(EncodedBytes,14940,46);
        }
        internal static string TextAt14946Len40() {
            return TextEncoding.GetString(EncodedBytes,14946,40);
        }
        internal static string TextAt14238Len14() {
            return TextEncoding.GetString(EncodedBytes,14238,14);
        }
        internal static string TextAt14778Len34() {
            return TextEncoding.GetString(EncodedBytes,14778,34);
        }
        internal static string TextAt13860Len16() {
            return TextEncoding.GetString(EncodedBytes,13860,16);
        }
        internal static string TextAt26004Len38() {
            return TextEncoding.GetString(EncodedBytes,26004,38);
        }
        internal static string TextAt23186Len46() {
            return TextEncoding.GetString(EncodedBytes,23186,46);
        }
        internal static string TextAt10248Len44() {
            // Covers 10248..10291, which lies wholly inside TextAt10064Len230 (10064..10293). Any
            // edit here changes that longer result too.
            return TextEncoding.GetString(EncodedBytes,10248,44);
        }
        /// <summary>
        /// This slice ends at 12732 + 58 = 12790. TextAt12738Len52 and TextAt12750Len40 end at that
        /// same byte, and TextAt12750Len24 lies inside the range, so four accessors share these
        /// bytes.
        /// </summary>
        internal static string TextAt12732Len58() {
            return TextEncoding.GetString(EncodedBytes,12732,58);
        }
        internal static string TextAt12738Len52() {
            return TextEncoding.GetString(EncodedBytes,12738,52);
        }
        internal static string TextAt11420Len26() {
            // Ends at 11446, the start of TextAt11446Len82. The pair reads 11420..11527.
            return TextEncoding.GetString(EncodedBytes,11420,26);
        }
        internal static string TextAt10832Len10() {
            return TextEncoding.GetString(EncodedBytes,10832,10);
        }
        internal static string TextAt10628Len14() {
            // Starts at 10628, the end of TextAt10504Len124, which itself starts where
            // TextAt10476Len28 ends. The three read 10476..10641 back to back.
            return TextEncoding.GetString(EncodedBytes,10628,14);
        }
        /// <summary>
        /// At 230 bytes this is one of the longest slices. It covers 10064..10293, and
        /// TextAt10294Len12 starts at the next byte.
        /// </summary>
        internal static string TextAt10064Len230() {
            // 230 bytes give 115 code units. TextAt10248Len44 sits inside this range, 184 bytes
            // in.
            return TextEncoding.GetString(EncodedBytes,10064,230);
        }
        /// <summary>
        /// This slice ends at 5210 + 52 = 5262. TextAt5216Len46 and TextAt5228Len34 end at that
        /// same byte.
        /// </summary>
        internal static string TextAt5210Len52() {
            return TextEncoding.GetString(EncodedBytes,5210,52);
        }
        internal static string TextAt5216Len46() {
            return TextEncoding.GetString(EncodedBytes,5216,46);
        }
        internal static string TextAt18090Len14() {
            return TextEncoding.GetString(EncodedBytes,18090,14);
        }
        internal static string TextAt11490Len38() {
            // Ends at 11528, the same end as TextAt11446Len82, so it reads that slice's last 38
            // bytes.
            return TextEncoding.GetString(EncodedBytes,11490,38);
        }
        /// <summary>
        /// This slice ends at 3704 + 60 = 3764. TextAt3710Len54 and TextAt3722Len42 end there too,
        /// and TextAt3764Len38 starts at that byte.
        /// </summary>
        internal static string TextAt3704Len60() {
            return TextEncoding.GetString(EncodedBytes,3704,60);
        }
        internal static string TextAt3710Len54() {
            return TextEncoding.GetString(EncodedBytes,3710,54);
        }
        /// <summary>
        /// This slice and TextAt2526Len12 start at the same byte. That one is the first 12 of these
        /// 14 bytes.
        /// </summary>
        internal static string TextAt2526Len14() {
            return TextEncoding.GetString(EncodedBytes,2526,14);
        }
        internal static string TextAt15802Len46() {
            // Ends at 15848, matching TextAt15758Len90 (15758 + 90). The shorter result is the
            // last 46 of those 90 bytes.
            return TextEncoding.GetString(EncodedBytes,15802,46);
        }
        /// <summary>
        /// This slice ends at 1848 + 50 = 1898. TextAt1854Len44 and TextAt1866Len32 end at the same
        /// byte.
        /// </summary>
        internal static string TextAt1848Len50() {
            return TextEncoding.GetString(EncodedBytes,1848,50);
        }
        internal static string TextAt15676Len14() {
            return TextEncoding.GetString(EncodedBytes,15676,14);
        }
        internal static string TextAt13480Len36() {
            // Ends at 13516, the same end as TextAt13436Len80, so this result is that slice's last
            // 36 bytes.
            return TextEncoding.GetString(EncodedBytes,13480,36);
        }
        /// <summary>
        /// This slice ends at 522 + 52 = 574, matching TextAt528Len46. It starts right after
        /// TextAt512Len10, which ends at 521.
        /// </summary>
        internal static string TextAt522Len52() {
            return TextEncoding.GetString(EncodedBytes,522,52);
        }
        internal static string TextAt528Len46() {
            return TextEncoding.GetString(EncodedBytes,528,46);
        }
        internal static string TextAt40012Len14() {
            // Starts at 40012, the end of TextAt39972Len40. Together they read 39972..40025.
            return TextEncoding.GetString(EncodedBytes,40012,14);
        }
        internal static string TextAt13974Len26() {
            return TextEncoding.GetString(EncodedBytes,13974,26);
        }
        internal static string TextAt39396Len26() {
            return TextEncoding.GetString(EncodedBytes,39396,26);
        }
        internal static string TextAt38774Len22() {
            // Starts at 38774, the end of TextAt38716Len58, and ends at 38796. The next range in
            // this file, TextAt38822Len254, starts 26 bytes later.
            return TextEncoding.GetString(EncodedBytes,38774,22);
        }
        /// <summary>
        /// This slice ends at 12264 + 26 = 12290, matching TextAt12270Len20.
        /// </summary>
        internal static string TextAt12264Len26() {
            return TextEncoding.GetString(EncodedBytes,12264,26);
        }
        internal static string TextAt12270Len20() {
            return TextEncoding.GetString(EncodedBytes,12270,20);
        }
        internal static string TextAt11234Len24() {
            return TextEncoding.GetString(EncodedBytes,11234,24);
        }
        internal static string TextAt37306Len52() {
            return TextEncoding.GetString(EncodedBytes,37306,52);
        }
        internal static string TextAt36594Len26() {
            return TextEncoding.GetString(EncodedBytes,36594,26);
        }
        internal static string TextAt5758Len20() {
            // Ends at 5778, the start of TextAt5778Len32. TextAt5758Len10 is its first 10 bytes.
            return TextEncoding.GetString(EncodedBytes,5758,20);
        }
        internal static string TextAt28584Len22() {
            return TextEncoding.GetString(EncodedBytes,28584,22);
        }
        internal static string TextAt8382Len24() {
            // Starts at 8382, the end of TextAt8334Len48. The pair reads 8334..8405.
            return TextEncoding.GetString(EncodedBytes,8382,24);
        }
        internal static string TextAt5476Len18() {
            return TextEncoding.GetString(EncodedBytes,5476,18);
        }
        internal static string TextAt18864Len20() {
            return TextEncoding.GetString(EncodedBytes,18864,20);
        }
        internal static string TextAt7498Len28() {
            return TextEncoding.GetString(EncodedBytes,7498,28);
        }
        /// <summary>
        /// This slice and TextAt32126Len34 share their first 24 bytes.
        /// </summary>
        internal static string TextAt32126Len24() {
            return TextEncoding.GetString(EncodedBytes,32126,24);
        }
        internal static string TextAt19330Len42() {
            // Ends at 19372, where TextAt19372Len26 begins, so 19330..19397 is read without a gap.
            return TextEncoding.GetString(EncodedBytes,19330,42);
        }
        internal static string TextAt13796Len36() {
            return TextEncoding.GetString(EncodedBytes,13796,36);
        }
        internal static string TextAt34170Len4() {
            // Four bytes, two code units, at 34170..34173. It opens the run that TextAt34174Len26
            // and TextAt34200Len34 continue.
            return TextEncoding.GetString(EncodedBytes,34170,4);
        }
        internal static string TextAt33990Len42() {
            return TextEncoding.GetString(EncodedBytes,33990,42);
        }
        /// <summary>
        /// This slice covers 3860..3897. TextAt3860Len20 is its first 20 bytes, and TextAt3898Len16
        /// starts at the next byte.
        /// </summary>
        internal static string TextAt3860Len38() {
            return TextEncoding.GetString(EncodedBytes,3860,38);
        }
        /// <summary>
        /// This slice ends at 3076 + 28 = 3104, matching TextAt3082Len22.
        /// </summary>
        internal static string TextAt3076Len28() {
            return TextEncoding.GetString(EncodedBytes,3076,28);
        }
        internal static string TextAt3082Len22() {
            return TextEncoding.GetString(EncodedBytes,3082,22);
        }
        internal static string TextAt32374Len12() {
            // Starts at 32374, the end of TextAt32332Len42. Together they cover 32332..32385.
            return TextEncoding.GetString(EncodedBytes,32374,12);
        }
        internal static string TextAt32126Len34() {
            return TextEncoding.GetString(EncodedBytes,32126,34);
        }
        /// <summary>
        /// This slice ends at 31590 + 52 = 31642, matching TextAt31596Len46.
        /// </summary>
        internal static string TextAt31590Len52() {
            return TextEncoding.GetString(EncodedBytes,31590,52);
        }
        internal static string TextAt31596Len46() {
            return TextEncoding.GetString(EncodedBytes,31596,46);
        }
        internal static string TextAt30738Len16() {
            return TextEncoding.GetString(EncodedBytes,30738,16);
        }
        internal static string TextAt662Len10() {
            // Reads 662..671, which lies inside TextAt642Len40 (642..681).
            return TextEncoding.GetString(EncodedBytes,662,10);
        }
        internal static string TextAt8106Len2() {
            return TextEncoding.GetString(EncodedBytes,8106,2);
        }
        internal static string TextAt30166Len14() {
            return TextEncoding.GetString(EncodedBytes,30166,14);
        }
        internal static string TextAt29864Len14() {
            return TextEncoding.GetString(EncodedBytes,29864,14);
        }
        /// <summary>
        /// This slice ends at 29662 + 36 = 29698, matching TextAt29668Len30.
        /// </summary>
        internal static string TextAt29662Len36() {
            return TextEncoding.GetString(EncodedBytes,29662,36);
        }
        internal static string TextAt29668Len30() {
            return TextEncoding.GetString(EncodedBytes,29668,30);
        }
        internal static string TextAt28990Len14() {
            return TextEncoding.GetString(EncodedBytes,28990,14);
        }
        internal static string TextAt28724Len34() {
            return TextEncoding.GetString(EncodedBytes,28724,34);
        }
        internal static string TextAt28162Len40() {
            return TextEncoding.GetString(EncodedBytes,28162,40);
        }
        internal static string TextAt33930Len8() {
            // Starts at 33930, the end of TextAt33892Len38. The pair reads 33892..33937.
            return TextEncoding.GetString(EncodedBytes,33930,8);
        }
        /// <summary>
        /// This slice is the first 10 of the 20 bytes read by TextAt5758Len20.
        /// </summary>
        internal static string TextAt5758Len10() {
            return TextEncoding.GetString(EncodedBytes,5758,10);
        }
        /// <summary>
        /// This slice is the first half of the 4 bytes read by TextAt24Len4, so both change if
        /// bytes 24..25 are rewritten.
        /// </summary>
        internal static string TextAt24Len2() {
            return TextEncoding.GetString(EncodedBytes,24,2);
        }
        internal static string TextAt1756Len2() {
            return TextEncoding.GetString(EncodedBytes,1756,2);
        }
        /// <summary>
        /// This slice is the first 2 of the 26 bytes read by TextAt338Len26.
        /// </summary>
        internal static string TextAt338Len2() {
            return TextEncoding.GetString(EncodedBytes,338,2);
        }
        internal static string TextAt5550Len20() {
            return TextEncoding.GetString(EncodedBytes,5550,20);
        }
        internal static string TextAt24Len4() {
            // Covers 24..27. TextAt24Len2 and TextAt26Len2 each read one half, so each of its two
            // code units is also returned on its own.
            return TextEncoding.GetString(EncodedBytes,24,4);
        }
        internal static string TextAt3898Len16() {
            // Starts at 3898 and ends at 3914, where TextAt3914Len16 begins. With TextAt3860Len38
            // in front, three slices read 3860..3929 back to back.
            return TextEncoding.GetString(EncodedBytes,3898,16);
        }
        internal static string TextAt3860Len20() {
            return TextEncoding.GetString(EncodedBytes,3860,20);
        }
        internal static string TextAt714Len2() {
            // Bytes 714..715 are one code unit, and TextAt716Len30 starts at the next byte.
            return TextEncoding.GetString(EncodedBytes,714,2);
        }
        internal static string TextAt12374Len34() {
            return TextEncoding.GetString(EncodedBytes,12374,34);
        }
        internal static string TextAt2190Len28() {
            return TextEncoding.GetString(EncodedBytes,2190,28);
        }
        internal static string TextAt7880Len24() {
            return TextEncoding.GetString(EncodedBytes,7880,24);
        }
        internal static string TextAt7390Len24() {
            return TextEncoding.GetString(EncodedBytes,7390,24);
        }
        internal static string TextAt6790Len56() {
            return TextEncoding.GetString(EncodedBytes,6790,56);
        }
        internal static string TextAt5282Len30() {
            return TextEncoding.GetString(EncodedBytes,5282,30);
        }
        internal static string TextAt4466Len28() {
            // Starts at 4466, where TextAt4440Len26 ends. Together they read 4440..4493.
            return TextEncoding.GetString(EncodedBytes,4466,28);
        }
        internal static string TextAt17680Len22() {
            // Ends at 17702, the start of TextAt17702Len38. The pair covers 17680..17739.
            return TextEncoding.GetString(EncodedBytes,17680,22);
        }
        internal static string TextAt18020Len24() {
            return TextEncoding.GetString(EncodedBytes,18020,24);
        }
        internal static string TextAt20124Len84() {
            return TextEncoding.GetString(EncodedBytes,20124,84);
        }
        internal static string TextAt18392Len22() {
            return TextEncoding.GetString(EncodedBytes,18392,22);
        }
        internal static string TextAt17202Len88() {
            return TextEncoding.GetString(EncodedBytes,17202,88);
        }
        internal static string TextAt15758Len90() {
            return TextEncoding.GetString(EncodedBytes,15758,90);
        }
        internal static string TextAt13436Len80() {
            return TextEncoding.GetString(EncodedBytes,13436,80);
        }
        internal static string TextAt11446Len82() {
            return TextEncoding.GetString(EncodedBytes,11446,82);
        }
        internal static string TextAt9686Len96() {
            // Starts at 9686, the end of TextAt9640Len46. Together they read 9640..9781, 71 code
            // units.
            return TextEncoding.GetString(EncodedBytes,9686,96);
        }
        internal static string TextAt1866Len32() {
            return TextEncoding.GetString(EncodedBytes,1866,32);
        }
        internal static string TextAt39336Len12() {
            // Starts at 39336, where TextAt39312Len24 ends. The pair reads 39312..39347.
            return TextEncoding.GetString(EncodedBytes,39336,12);
        }
        /// <summary>
        /// At 254 bytes this is the longest slice in the table, and it needs EncodedBytes to reach
        /// at least 38822 + 254 = 39076. TextAt38822Len254 is the only accessor that reads past
        /// 38796.
        /// </summary>
        internal static string TextAt38822Len254() {
            // 254 bytes return 127 code units. Bytes 38796..38821, between the end of
            // TextAt38774Len22 and this start, are read by no accessor in this file.
            return TextEncoding.GetString(EncodedBytes,38822,254);
        }
        internal static string TextAt10504Len124() {
            return TextEncoding.GetString(EncodedBytes,10504,124);
        }
        internal static string TextAt33892Len38() {
            return TextEncoding.GetString(EncodedBytes,33892,38);
        }
        internal static string TextAt21688Len32() {
            return TextEncoding.GetString(EncodedBytes,21688,32);
        }
        internal static string TextAt7208Len36() {
            return TextEncoding.GetString(EncodedBytes,7208,36);
        }
        internal static string TextAt32586Len30() {
            return TextEncoding.GetString(EncodedBytes,32586,30);
        }
        internal static string TextAt26564Len22() {
            return TextEncoding.GetString(EncodedBytes,26564,22);
        }
        internal static string TextAt12750Len24() {
            return TextEncoding.GetString(EncodedBytes,12750,24);
        }
        /// <summary>
        /// This slice ends at 4586 + 32 = 4618, matching TextAt4592Len26.
        /// </summary>
        internal static string TextAt4586Len32() {
            return TextEncoding.GetString(EncodedBytes,4586,32);
        }
        internal static string TextAt4592Len26() {
            return TextEncoding.GetString(EncodedBytes,4592,26);
        }
        internal static string TextAt31410Len44() {
            return TextEncoding.GetString(EncodedBytes,31410,44);
        }
        internal static string TextAt30460Len42() {
            return TextEncoding.GetString(EncodedBytes,30460,42);
        }
        internal static string TextAt29806Len40() {
            return TextEncoding.GetString(EncodedBytes,29806,40);
        }
        internal static string TextAt5228Len34() {
            return TextEncoding.GetString(EncodedBytes,5228,34);
        }
        internal static string TextAt28420Len48() {
            return TextEncoding.GetString(EncodedBytes,28420,48);
        }
        internal static string TextAt3722Len42() {
            return TextEncoding.GetString(EncodedBytes,3722,42);
        }
        internal static string TextAt27004Len38() {
            return TextEncoding.GetString(EncodedBytes,27004,38);
        }
        internal static string TextAt25914Len62() {
            return TextEncoding.GetString(EncodedBytes,25914,62);
        }
        internal static string TextAt24944Len56() {
            return TextEncoding.GetString(EncodedBytes,24944,56);
        }
        internal static string TextAt23988Len46() {
            return TextEncoding.GetString(EncodedBytes,23988,46);
        }
        /// <summary>
        /// This slice ends at 12790 with the group around TextAt12732Len58. Its first 24 bytes are
        /// also read by TextAt12750Len24.
        /// </summary>
        internal static string TextAt12750Len40() {
            return TextEncoding.GetString(EncodedBytes,12750,40);
        }
        internal static string TextAt21816Len28() {
            return TextEncoding.GetString(EncodedBytes,21816,28);
        }
        internal static string TextAt21182Len50() {
            return TextEncoding.GetString(EncodedBytes,21182,50);
        }
        internal static string TextAt27928Len22() {
            return TextEncoding.GetString(EncodedBytes,27928,22);
        }
        internal static string TextAt31992Len94() {
            return TextEncoding.GetString(EncodedBytes,31992,94);
        }
        internal static string TextAt7836Len26() {
            return TextEncoding.GetString(EncodedBytes,7836,26);
        }
        internal static string TextAt8626Len22() {
            return TextEncoding.GetString(EncodedBytes,8626,22);
        }
        /// <summary>
        /// This slice ends at 8620 + 28 = 8648, matching TextAt8626Len22.
        /// </summary>
        internal static string TextAt8620Len28() {
            return TextEncoding.GetString(EncodedBytes,8620,28);
        }
        internal static string TextAt8042Len26() {
            return TextEncoding.GetString(EncodedBytes,8042,26);
        }
        internal static string TextAt7546Len34() {
            return TextEncoding.GetString(EncodedBytes,7546,34);
        }
        internal static string TextAt1326Len30() {
            return TextEncoding.GetString(EncodedBytes,1326,30);
        }
        internal static string TextAt5710Len20() {
            return TextEncoding.GetString(EncodedBytes,5710,20);
        }
        internal static string TextAt5402Len40() {
            return TextEncoding.GetString(EncodedBytes,5402,40);
        }
        internal static string TextAt4360Len16() {
            return TextEncoding.GetString(EncodedBytes,4360,16);
        }
        internal static string TextAt4020Len16() {
            return TextEncoding.GetString(EncodedBytes,4020,16);
        }
        internal static string TextAt3666Len32() {
            return TextEncoding.GetString(EncodedBytes,3666,32);
        }
        internal static string TextAt2986Len28() {
            // Ends at 3014, where TextAt3014Len28 starts. The pair reads 2986..3041.
            return TextEncoding.GetString(EncodedBytes,2986,28);
        }
        internal static string TextAt2392Len40() {
            // Ends at 2432, the start of TextAt2432Len28. Together they read 2392..2459.
            return TextEncoding.GetString(EncodedBytes,2392,40);
        }
        internal static string TextAt1318Len38() {
            // Covers 1318..1355. TextAt1326Len30 ends at the same byte, 1356, and starts 8 bytes
            // later, so it reads this slice's last 30 bytes.
            return TextEncoding.GetString(EncodedBytes,1318,38);
        }
        internal static string TextAt492Len30() {
            // Covers 492..521. TextAt470Len22 ends at its start and TextAt522Len52 starts right
            // after its end, so 470..573 is read without a gap.
            return TextEncoding.GetString(EncodedBytes,492,30);
        }
        internal static string TextAt40212Len34() {
            // Reads 40212..40245. EncodedBytes holds 40266 bytes, so this range leaves 20 bytes to
            // spare; growing the length past 54 would throw.
            return TextEncoding.GetString(EncodedBytes,40212,34);
        }
        internal static string TextAt39716Len28() {
            return TextEncoding.GetString(EncodedBytes,39716,28);
        }
        internal static string TextAt13692Len36() {
            return TextEncoding.GetString(EncodedBytes,13692,36);
        }
        internal static string TextAt16968Len12() {
            // Starts at 16968, exactly where TextAt16868Len100 ends (16868 + 100). The pair reads
            // 16868..16979.
            return TextEncoding.GetString(EncodedBytes,16968,12);
        }
        internal static string TextAt17424Len2() {
            return TextEncoding.GetString(EncodedBytes,17424,2);
        }
        internal static string TextAt18184Len36() {
            return TextEncoding.GetString(EncodedBytes,18184,36);
        }
        internal static string TextAt17702Len38() {
            return TextEncoding.GetString(EncodedBytes,17702,38);
        }
        internal static string TextAt19708Len22() {
            return TextEncoding.GetString(EncodedBytes,19708,22);
        }
        internal static string TextAt19252Len44() {
            return TextEncoding.GetString(EncodedBytes,19252,44);
        }
        internal static string TextAt5778Len32() {
            // Starts at 5778, the end of TextAt5758Len20. Together they cover 5758..5809.
            return TextEncoding.GetString(EncodedBytes,5778,32);
        }
        internal static string TextAt23894Len26() {
            return TextEncoding.GetString(EncodedBytes,23894,26);
        }
        internal static string TextAt23532Len22() {
            return TextEncoding.GetString(EncodedBytes,23532,22);
        }
        internal static string TextAt22966Len46() {
            // Starts at 22966, the end of TextAt22886Len80. The pair reads 22886..23011.
            return TextEncoding.GetString(EncodedBytes,22966,46);
        }
        internal static string TextAt37206Len30() {
            return TextEncoding.GetString(EncodedBytes,37206,30);
        }
        internal static string TextAt35556Len28() {
            return TextEncoding.GetString(EncodedBytes,35556,28);
        }
        internal static string TextAt36086Len50() {
            return TextEncoding.GetString(EncodedBytes,36086,50);
        }
        internal static string TextAt21856Len38() {
            return TextEncoding.GetString(EncodedBytes,21856,38);
        }
        internal static string TextAt20708Len18() {
            return TextEncoding.GetString(EncodedBytes,20708,18);
        }
        internal static string TextAt946Len8() {
            return TextEncoding.GetString(EncodedBytes,946,8);
        }
        internal static string TextAt19858Len24() {
            return TextEncoding.GetString(EncodedBytes,19858,24);
        }
        internal static string TextAt19372Len26() {
            return TextEncoding.GetString(EncodedBytes,19372,26);
        }
        internal static string TextAt18884Len26() {
            return TextEncoding.GetString(EncodedBytes,18884,26);
        }
        internal static string TextAt18316Len38() {
            return TextEncoding.GetString(EncodedBytes,18316,38);
        }
        internal static string TextAt7618Len30() {
            return TextEncoding.GetString(EncodedBytes,7618,30);
        }
        internal static string TextAt16268Len68() {
            return TextEncoding.GetString(EncodedBytes,16268,68);
        }
        internal static string TextAt4280Len36() {
            return TextEncoding.GetString(EncodedBytes,4280,36);
        }
        internal static string TextAt12548Len34() {
            return TextEncoding.GetString(EncodedBytes,12548,34);
        }
        internal static string TextAt11734Len30() {
            return TextEncoding.GetString(EncodedBytes,11734,30);
        }
        internal static string TextAt10476Len28() {
            return TextEncoding.GetString(EncodedBytes,10476,28);
        }
        internal static string TextAt9824Len40() {
            return TextEncoding.GetString(EncodedBytes,9824,40);
        }
        internal static string TextAt8270Len38() {
            // Ends at 8308, where TextAt8308Len26 starts, so this joins the run through
            // 8308..8381.
            return TextEncoding.GetString(EncodedBytes,8270,38);
        }
        /// <summary>
        /// This slice and TextAt7618Len30 start at the same byte. The longer one reads 2 more
        /// bytes, up to 7649.
        /// </summary>
        internal static string TextAt7618Len32() {
            return TextEncoding.GetString(EncodedBytes,7618,32);
        }
        internal static string TextAt6930Len34() {
            return TextEncoding.GetString(EncodedBytes,6930,34);
        }
        internal static string TextAt5178Len32() {
            // Ends at 5210, the start of TextAt5210Len52. Together they read 5178..5261.
            return TextEncoding.GetString(EncodedBytes,5178,32);
        }
        internal static string TextAt4376Len32() {
            return TextEncoding.GetString(EncodedBytes,4376,32);
        }
        internal static string TextAt35720Len28() {
            return TextEncoding.GetString(EncodedBytes,35720,28);
        }
        internal static string TextAt642Len40() {
            return TextEncoding.GetString(EncodedBytes,642,40);
        }
        internal static string TextAt39630Len38() {
            return TextEncoding.GetString(EncodedBytes,39630,38);
        }
        internal static string TextAt36998Len30() {
            return TextEncoding.GetString(EncodedBytes,36998,30);
        }
        internal static string TextAt36654Len26() {
            return TextEncoding.GetString(EncodedBytes,36654,26);
        }
        internal static string TextAt35944Len70() {
            return TextEncoding.GetString(EncodedBytes,35944,70);
        }
        internal static string TextAt35058Len44() {
            return TextEncoding.GetString(EncodedBytes,35058,44);
        }
        internal static string TextAt34174Len26() {
            return TextEncoding.GetString(EncodedBytes,34174,26);
        }
        internal static string TextAt33734Len30() {
            return TextEncoding.GetString(EncodedBytes,33734,30);
        }
        internal static string TextAt33350Len38() {
            return TextEncoding.GetString(EncodedBytes,33350,38);
        }
        internal static string TextAt32538Len22() {
            return TextEncoding.GetString(EncodedBytes,32538,22);
        }
        internal static string TextAt32332Len42() {
            return TextEncoding.GetString(EncodedBytes,32332,42);
        }
        internal static string TextAt30936Len68() {
            return TextEncoding.GetString(EncodedBytes,30936,68);
        }
        internal static string TextAt29546Len90() {
            return TextEncoding.GetString(EncodedBytes,29546,90);
        }
        internal static string TextAt19796Len18() {
            return TextEncoding.GetString(EncodedBytes,19796,18);
        }
        /// <summary>
        /// This slice is the first 8 of the 26 bytes read by TextAt27212Len26.
        /// </summary>
        internal static string TextAt27212Len8() {
            return TextEncoding.GetString(EncodedBytes,27212,8);
        }
        internal static string TextAt27834Len24() {
            return TextEncoding.GetString(EncodedBytes,27834,24);
        }
        internal static string TextAt27212Len26() {
            return TextEncoding.GetString(EncodedBytes,27212,26);
        }
        internal static string TextAt39972Len40() {
            return TextEncoding.GetString(EncodedBytes,39972,40);
        }
        internal static string TextAt25632Len84() {
            return TextEncoding.GetString(EncodedBytes,25632,84);
        }
        internal static string TextAt24382Len34() {
            // Starts at 24382, where TextAt24334Len48 ends. The pair covers 24334..24415.
            return TextEncoding.GetString(EncodedBytes,24382,34);
        }
        internal static string TextAt23488Len44() {
            return TextEncoding.GetString(EncodedBytes,23488,44);
        }
        internal static string TextAt22520Len42() {
            return TextEncoding.GetString(EncodedBytes,22520,42);
        }
        internal static string TextAt20Len2() {
            return TextEncoding.GetString(EncodedBytes,20,2);
        }
        internal static string TextAt25458Len60() {
            return TextEncoding.GetString(EncodedBytes,25458,60);
        }
        internal static string TextAt40142Len24() {
            return TextEncoding.GetString(EncodedBytes,40142,24);
        }
        internal static string TextAt27728Len106() {
            return TextEncoding.GetString(EncodedBytes,27728,106);
        }
        internal static string TextAt1160Len4() {
            return TextEncoding.GetString(EncodedBytes,1160,4);
        }
        internal static string TextAt28062Len8() {
            return TextEncoding.GetString(EncodedBytes,28062,8);
        }
        internal static string TextAt28866Len24() {
            return TextEncoding.GetString(EncodedBytes,28866,24);
        }
        internal static string TextAt2574Len14() {
            // Starts at 2574, the end of TextAt2540Len34, which itself starts where
            // TextAt2526Len14 ends. The three read 2526..2587.
            return TextEncoding.GetString(EncodedBytes,2574,14);
        }
        internal static string TextAt29982Len36() {
            return TextEncoding.GetString(EncodedBytes,29982,36);
        }
        internal static string TextAt4546Len40() {
            // Ends at 4586, the start of TextAt4586Len32. Together they read 4546..4617.
            return TextEncoding.GetString(EncodedBytes,4546,40);
        }
        internal static string TextAt3764Len38() {
            return TextEncoding.GetString(EncodedBytes,3764,38);
        }
        internal static string TextAt5706Len4() {
            return TextEncoding.GetString(EncodedBytes,5706,4);
        }
        internal static string TextAt8330Len4() {
            return TextEncoding.GetString(EncodedBytes,8330,4);
        }
        internal static string TextAt32470Len8() {
            return TextEncoding.GetString(EncodedBytes,32470,8);
        }
        internal static string TextAt9566Len22() {
            // Covers 9566..9587, which lies wholly inside TextAt9562Len30 (9562..9591).
            return TextEncoding.GetString(EncodedBytes,9566,22);
        }
        internal static string TextAt9562Len30() {
            return TextEncoding.GetString(EncodedBytes,9562,30);
        }
        internal static string TextAt8312Len18() {
            // Reads 8312..8329, inside TextAt8308Len26.
            return TextEncoding.GetString(EncodedBytes,8312,18);
        }
        /// <summary>
        /// This slice ends at 8308 + 26 = 8334, and TextAt8312Len18 ends 4 bytes earlier at 8330.
        /// TextAt8330Len4 covers exactly that 4-byte gap, and TextAt8334Len48 starts right after.
        /// </summary>
        internal static string TextAt8308Len26() {
            return TextEncoding.GetString(EncodedBytes,8308,26);
        }
        internal static string TextAt31674Len28() {
            return TextEncoding.GetString(EncodedBytes,31674,28);
        }
        internal static string TextAt31090Len50() {
            // Ends at 31140, the start of TextAt31140Len60. The pair reads 31090..31199.
            return TextEncoding.GetString(EncodedBytes,31090,50);
        }
        internal static string TextAt7580Len20() {
            return TextEncoding.GetString(EncodedBytes,7580,20);
        }
        internal static string TextAt39256Len32() {
            return TextEncoding.GetString(EncodedBytes,39256,32);
        }
        internal static string TextAt5368Len34() {
            // Starts at 5368, the end of TextAt5356Len12, and ends at 5402, where TextAt5402Len40
            // begins. With TextAt5442Len34 and TextAt5476Len18 after that, the run covers
            // 5356..5493.
            return TextEncoding.GetString(EncodedBytes,5368,34);
        }
        internal static string TextAt4440Len26() {
            return TextEncoding.GetString(EncodedBytes,4440,26);
        }
        internal static string TextAt34898Len8() {
            return TextEncoding.GetString(EncodedBytes,34898,8);
        }
        internal static string TextAt34264Len12() {
            return TextEncoding.GetString(EncodedBytes,34264,12);
        }
        internal static string TextAt3914Len16() {
            // Reads 3914..3929, the last link of the run that starts at 3860.
            return TextEncoding.GetString(EncodedBytes,3914,16);
        }
        internal static string TextAt19438Len14() {
            return TextEncoding.GetString(EncodedBytes,19438,14);
        }
        internal static string TextAt34100Len30() {
            return TextEncoding.GetString(EncodedBytes,34100,30);
        }
        internal static string TextAt3580Len26() {
            return TextEncoding.GetString(EncodedBytes,3580,26);
        }
        internal static string TextAt3014Len28() {
            return TextEncoding.GetString(EncodedBytes,3014,28);
        }
        internal static string TextAt2432Len28() {
            return TextEncoding.GetString(EncodedBytes,2432,28);
        }
        internal static string TextAt1512Len20() {
            // Covers 1512..1531. Text1512Len16 reads its first 16 bytes, and TextAt1532Len24
            // starts at the next byte.
            return TextEncoding.GetString(EncodedBytes,1512,20);
        }
        internal static string TextAt33598Len14() {
            return TextEncoding.GetString(EncodedBytes,33598,14);
        }
        internal static string TextAt8522Len24() {
            return TextEncoding.GetString(EncodedBytes,8522,24);
        }
        internal static string TextAt10294Len12() {
            return TextEncoding.GetString(EncodedBytes,10294,12);
        }
        internal static string TextAt17566Len18() {
            return TextEncoding.GetString(EncodedBytes,17566,18);
        }
        internal static string TextAt512Len2() {
            return TextEncoding.GetString(EncodedBytes,512,2);
        }
        internal static string TextAt39138Len18() {
            return TextEncoding.GetString(EncodedBytes,39138,18);
        }
        internal static string TextAt38690Len8() {
            return TextEncoding.GetString(EncodedBytes,38690,8);
        }
        internal static string TextAt31140Len60() {
            return TextEncoding.GetString(EncodedBytes,31140,60);
        }
        internal static string TextAt13578Len18() {
            return TextEncoding.GetString(EncodedBytes,13578,18);
        }
        internal static string TextAt34984Len6() {
            return TextEncoding.GetString(EncodedBytes,34984,6);
        }
        internal static string TextAt12916Len4() {
            return TextEncoding.GetString(EncodedBytes,12916,4);
        }
        internal static string TextAt6540Len22() {
            return TextEncoding.GetString(EncodedBytes,6540,22);
        }
        internal static string TextAt34768Len20() {
            return TextEncoding.GetString(EncodedBytes,34768,20);
        }
        /// <summary>
        /// This slice is the first 2 of the 76 bytes read by TextAt106Len76.
        /// </summary>
        internal static string TextAt106Len2() {
            return TextEncoding.GetString(EncodedBytes,106,2);
        }
        internal static string TextAt16068Len32() {
            return TextEncoding.GetString(EncodedBytes,16068,32);
        }
        internal static string TextAt35332Len48() {
            return TextEncoding.GetString(EncodedBytes,35332,48);
        }
        internal static string TextAt34Len14() {
            return TextEncoding.GetString(EncodedBytes,34,14);
        }
        internal static string TextAt470Len22() {
            // Ends at 492, the first byte of TextAt492Len30.
            return TextEncoding.GetString(EncodedBytes,470,22);
        }
        /// <summary>
        /// TextAt40212Len34 reaches the highest byte used in this file, at 40212 + 34 = 40246. A
        /// shorter EncodedBytes makes that accessor throw rather than return partial text.
        /// </summary>
        internal static string TextAt40118Len24() {
            // Continues the run at the top of the table. TextAt40142Len24 starts at 40142, the end
            // of this slice.
            return TextEncoding.GetString(EncodedBytes,40118,24);
        }
        internal static string TextAt11596Len70() {
            return TextEncoding.GetString(EncodedBytes,11596,70);
        }
        internal static string TextAt9640Len46() {
            return TextEncoding.GetString(EncodedBytes,9640,46);
        }
        internal static string TextAt8334Len48() {
            return TextEncoding.GetString(EncodedBytes,8334,48);
        }
        internal static string TextAt216Len16() {
            return TextEncoding.GetString(EncodedBytes,216,16);
        }
        internal static string TextAt24884Len22() {
            return TextEncoding.GetString(EncodedBytes,24884,22);
        }
        internal static string TextAt6582Len44() {
            // Covers 6582..6625. Text6582Len16 reads its first 16 bytes and Text6598Len2 the next
            // 2, so both shorter results come from inside this one.
            return TextEncoding.GetString(EncodedBytes,6582,44);
        }
        internal static string TextAt5356Len12() {
            return TextEncoding.GetString(EncodedBytes,5356,12);
        }
        internal static string TextAt4878Len46() {
            return TextEncoding.GetString(EncodedBytes,4878,46);
        }
        internal static string TextAt23280Len40() {
            return TextEncoding.GetString(EncodedBytes,23280,40);
        }
        internal static string TextAt3122Len26() {
            // Starts at 3122, the end of Text3112Len10. The pair reads 3112..3147.
            return TextEncoding.GetString(EncodedBytes,3122,26);
        }
        internal static string TextAt2540Len34() {
            return TextEncoding.GetString(EncodedBytes,2540,34);
        }
        internal static string TextAt1532Len24() {
            return TextEncoding.GetString(EncodedBytes,1532,24);
        }
        internal static string TextAt21070Len16() {
            return TextEncoding.GetString(EncodedBytes,21070,16);
        }
        internal static string TextAt716Len30() {
            // Covers 716..745. Text724Len2 reads 724..725 from inside it.
            return TextEncoding.GetString(EncodedBytes,716,30);
        }
        internal static string TextAt106Len76() {
            // 76 bytes give 38 code units. TextAt106Len2 reads its first code unit.
            return TextEncoding.GetString(EncodedBytes,106,76);
        }
        internal static string TextAt39312Len24() {
            return TextEncoding.GetString(EncodedBytes,39312,24);
        }
        internal static string TextAt38716Len58() {
            return TextEncoding.GetString(EncodedBytes,38716,58);
        }
        internal static string TextAt15456Len6() {
            return TextEncoding.GetString(EncodedBytes,15456,6);
        }
        internal static string TextAt37696Len64() {
            return TextEncoding.GetString(EncodedBytes,37696,64);
        }
        internal static string TextAt36802Len36() {
            // Starts at 36802, the end of TextAt36788Len14, closing the run from 36754.
            return TextEncoding.GetString(EncodedBytes,36802,36);
        }
        internal static string TextAt25176Len40() {
            return TextEncoding.GetString(EncodedBytes,25176,40);
        }
        internal static string TextAt24522Len32() {
            return TextEncoding.GetString(EncodedBytes,24522,32);
        }
        internal static string TextAt24074Len64() {
            return TextEncoding.GetString(EncodedBytes,24074,64);
        }
        internal static string TextAt22886Len80() {
            return TextEncoding.GetString(EncodedBytes,22886,80);
        }
        internal static string TextAt24334Len48() {
            return TextEncoding.GetString(EncodedBytes,24334,48);
        }
        internal static string TextAt20886Len48() {
            return TextEncoding.GetString(EncodedBytes,20886,48);
        }
        internal static string TextAt19600Len48() {
            // Ends at 19648, the start of TextAt19648Len30. Together they read 19600..19677.
            return TextEncoding.GetString(EncodedBytes,19600,48);
        }
        /// <summary>
        /// The block every accessor reads, and the encoding of its text.
        /// </summary>
        private static readonly System.Text.Encoding TextEncoding = System.Text.Encoding.Unicode;
        /// <summary>
        /// The block holds 40266 bytes, so valid indexes run from 0 to 40265 and each accessor
        /// needs index + count at most 40266. The readonly keyword only stops the field from being
        /// reassigned; the array's elements can still be written, and because nothing is cached,
        /// any such write shows up in the next call of every accessor whose range covers it.
        /// </summary>
        private static readonly byte[] EncodedBytes = new byte[40266];
        internal static string Text10714Len12() {
            // Ends at 10726, the first byte of TextAt10726Len62. The pair reads 10714..10787.
            return TextEncoding.GetString(EncodedBytes,10714,12);
        }
        internal static string Text10852Len8() {
            return TextEncoding.GetString(EncodedBytes,10852,8);
        }
        internal static string Text11000Len10() {
            return TextEncoding.GetString(EncodedBytes,11000,10);
        }
        internal static string Text1512Len16() {
            // The first 16 bytes of TextAt1512Len20, so both change if 1512..1527 is rewritten.
            return TextEncoding.GetString(EncodedBytes,1512,16);
        }
        internal static string Text1736Len2() {
            return TextEncoding.GetString(EncodedBytes,1736,2);
        }
        internal static string Text19452Len8() {
            // Starts at 19452, the end of TextAt19438Len14. Together they read 19438..19459.
            return TextEncoding.GetString(EncodedBytes,19452,8);
        }
        internal static string Text196Len8() {
            return TextEncoding.GetString(EncodedBytes,196,8);
        }
        internal static string Text23130Len8() {
            return TextEncoding.GetString(EncodedBytes,23130,8);
        }
        internal static string Text25300Len4() {
            return TextEncoding.GetString(EncodedBytes,25300,4);
        }
        internal static string Text25852Len34() {
            return TextEncoding.GetString(EncodedBytes,25852,34);
        }
        internal static string Text2620Len18() {
            return TextEncoding.GetString(EncodedBytes,2620,18);
        }
        internal static string Text28838Len28() {
            // The middle of the run from 28818 to 29003. It starts where TextAt28818Len20 ends and
            // ends where TextAt28866Len24 starts.
            return TextEncoding.GetString(EncodedBytes,28838,28);
        }
        internal static string Text29532Len14() {
            // Ends at 29546, the first byte of TextAt29546Len90. The pair covers 29532..29635.
            return TextEncoding.GetString(EncodedBytes,29532,14);
        }
        internal static string Text310Len14() {
            return TextEncoding.GetString(EncodedBytes,310,14);
        }
        internal static string Text3112Len10() {
            // Ends at 3122, where TextAt3122Len26 begins.
            return TextEncoding.GetString(EncodedBytes,3112,10);
        }
        internal static string Text33418Len24() {
            // Starts at 33418, the end of TextAt33404Len14. Together they read 33404..33441.
            return TextEncoding.GetString(EncodedBytes,33418,24);
        }
        internal static string Text36754Len34() {
            // Ends at 36788, the start of TextAt36788Len14.
            return TextEncoding.GetString(EncodedBytes,36754,34);
        }
        internal static string Text37090Len30() {
            return TextEncoding.GetString(EncodedBytes,37090,30);
        }
        internal static string Text37382Len24() {
            // Ends at 37406, where TextAt37406Len66 begins. The pair reads 37382..37471.
            return TextEncoding.GetString(EncodedBytes,37382,24);
        }
        internal static string Text37816Len28() {
            return TextEncoding.GetString(EncodedBytes,37816,28);
        }
        internal static string Text4316Len8() {
            // Starts at 4316, the end of TextAt4280Len36. Together they read 4280..4323.
            return TextEncoding.GetString(EncodedBytes,4316,8);
        }
        internal static string Text498Len24() {
            // Covers 498..521, which is the last 24 bytes of TextAt492Len30 and ends where
            // TextAt522Len52 begins.
            return TextEncoding.GetString(EncodedBytes,498,24);
        }
        internal static string Text6278Len28() {
            return TextEncoding.GetString(EncodedBytes,6278,28);
        }
        internal static string Text6582Len16() {
            // The first 16 bytes of TextAt6582Len44.
            return TextEncoding.GetString(EncodedBytes,6582,16);
        }
        internal static string Text6598Len2() {
            // Reads 6598..6599, right after Text6582Len16 and inside TextAt6582Len44.
            return TextEncoding.GetString(EncodedBytes,6598,2);
        }
        internal static string Text724Len2() {
            // One code unit from 724..725, inside TextAt716Len30.
            return TextEncoding.GetString(EncodedBytes,724,2);
        }
    }
}
