/*
 * Serves fixed text entries as static methods. Each method decodes one fixed-length slice of the
 * shared EncodedBytes array with TextEncoding and returns the resulting string, so callers ask for
 * text by method rather than by index. No method here keeps state or caches its result, so they
 * can be called in any order and as often as needed, and every call decodes again. Many slices
 * overlap or sit end to end, so one byte range can feed several methods. Every offset plus length
 * must stay within EncodedBytes; the furthest end used here is 92702 + 70 = 92772, so the array
 * must hold at least that many bytes.
 */
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using System.Text;
using System.CodeDom;
using System.Web.Services.Description;
using System.CodeDom.Compiler;
using ADODB;

namespace App.Resources2
{
    internal sealed partial class StringTable
    {
        /// <summary>
        /// Reads bytes 66758 through 66781. The last index is the offset plus the length minus one:
        /// 66758 + 24 - 1 = 66781.
        /// </summary>
        internal static string TextAt66758Len24()
        {
            // The arguments follow GetString(bytes, index, count). The third argument is a byte
            // count, not a character count, so how many characters come back depends on how
            // TextEncoding maps bytes to characters.
            return TextEncoding.GetString(EncodedBytes, 66758, 24);
        }

        internal static string TextAt59470Len44()
        {
            return TextEncoding.GetString(EncodedBytes, 59470, 44);
        }

        /// <summary>
        /// Starts at the same index as TextAt56700Len18, which reads only the first 18 of these 24
        /// bytes. Editing bytes 56700 to 56717 therefore changes the text returned by both methods.
        /// </summary>
        internal static string TextAt56700Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 56700, 24);
        }

        /// <summary>
        /// Covers 55794 up to, but not including, 55816 (55794 + 22). The index range is half-open
        /// in that sense, which holds for every method in this class.
        /// </summary>
        internal static string TextAt55794Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 55794, 22);
        }

        /// <summary>
        /// Begins exactly where TextAt55302Len10 ends, since 55302 + 10 = 55312. It also shares its
        /// first 22 bytes with TextAt55312Len22, so a change to bytes 55312 to 55333 affects three
        /// of these accessors' ranges at their edges or starts.
        /// </summary>
        internal static string TextAt55312Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 55312, 28);
        }

        /// <summary>
        /// Reads 28 bytes from 84122, ending just before 84150.
        /// </summary>
        internal static string TextAt84122Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 84122, 28);
        }

        /// <summary>
        /// Pairs with TextAt53964Len16. The longer slice is six bytes past the shorter one, 22
        /// against 16, and the same six-byte gap separates several other same-start pairs in this
        /// class.
        /// </summary>
        internal static string TextAt53964Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 53964, 22);
        }

        /// <summary>
        /// Ends at 53532 + 42 = 53574, which is exactly where TextAt53574Len22 starts. The two
        /// calls read back-to-back ranges, and the Len36 twin stops six bytes earlier, at 53568.
        /// </summary>
        internal static string TextAt53532Len42()
        {
            return TextEncoding.GetString(EncodedBytes, 53532, 42);
        }

        /// <summary>
        /// Starts right after TextAt52646Len110 ends (52646 + 110 = 52756) and shares its first 32
        /// bytes with TextAt52756Len32.
        /// </summary>
        internal static string TextAt52756Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 52756, 38);
        }

        /// <summary>
        /// Reads 51882 to 51901, and TextAt51882Len14 reads only the first 14 of those bytes,
        /// ending at 51895.
        /// </summary>
        internal static string TextAt51882Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 51882, 20);
        }

        /// <summary>
        /// Shares bytes 51284 to 51301 with TextAt51284Len18; the last six bytes, 51302 to 51307,
        /// belong only to this slice.
        /// </summary>
        internal static string TextAt51284Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 51284, 24);
        }

        /// <summary>
        /// Covers 39066 to 39095, and TextAt39066Len24 stops six bytes sooner, at 39089.
        /// </summary>
        internal static string TextAt39066Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 39066, 30);
        }

        /// <summary>
        /// Ends at 55270. It does not reach TextAt55302Len10 or TextAt55312Len28, which start 32
        /// and 42 bytes after it.
        /// </summary>
        internal static string TextAt55210Len60()
        {
            return TextEncoding.GetString(EncodedBytes, 55210, 60);
        }

        /// <summary>
        /// One of the longer reads, at 88 bytes. A length change here alters only this method's
        /// result, because no other method in this class reads within 89210 to 89297.
        /// </summary>
        internal static string TextAt89210Len88()
        {
            return TextEncoding.GetString(EncodedBytes, 89210, 88);
        }

        /// <summary>
        /// Reads 65050 to 65105, ending 34 bytes before TextAt65140Len34 begins.
        /// </summary>
        internal static string TextAt65050Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 65050, 56);
        }

        /// <summary>
        /// This shorter twin of TextAt56700Len24 returns the decode of bytes 56700 to 56717. With a
        /// multi-byte TextEncoding, cutting the slice at a different length could split a character
        /// and change the decoded tail.
        /// </summary>
        internal static string TextAt56700Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 56700, 18);
        }

        /// <summary>
        /// Reads 16 bytes starting at 38540.
        /// </summary>
        internal static string TextAt38540Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 38540, 16);
        }

        /// <summary>
        /// Covers bytes 55312 to 55333, which are the first 22 of the 28 read by TextAt55312Len28.
        /// </summary>
        internal static string TextAt55312Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 55312, 22);
        }

        internal static string TextAt82142Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 82142, 22);
        }

        /// <summary>
        /// Reads the first 16 of the 22 bytes that TextAt53964Len22 reads.
        /// </summary>
        internal static string TextAt53964Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 53964, 16);
        }

        /// <summary>
        /// Reads 53532 to 53567, which stops six bytes short of where TextAt53574Len22 starts.
        /// </summary>
        internal static string TextAt53532Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 53532, 36);
        }

        internal static string TextAt52756Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 52756, 32);
        }

        /// <summary>
        /// Takes 14 bytes, the shortest member of the 51882 pair; it ends at 51896, exclusive.
        /// </summary>
        internal static string TextAt51882Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 51882, 14);
        }

        internal static string TextAt39066Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 39066, 24);
        }

        internal static string TextAt51284Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 51284, 18);
        }

        /// <summary>
        /// Reads 14330 to 14341.
        /// </summary>
        internal static string TextAt14330Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 14330, 12);
        }

        /// <summary>
        /// Ends at 62192 + 6 = 62198, which is exactly where TextAt62198Len6 starts, so the two
        /// six-byte slices lie back to back.
        /// </summary>
        internal static string TextAt62192Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 62192, 6);
        }

        /// <summary>
        /// Ends at 61938 + 90 = 62028, where TextAt62028Len12 begins, so that method reads the 12
        /// bytes directly after this range.
        /// </summary>
        internal static string TextAt61938Len90()
        {
            return TextEncoding.GetString(EncodedBytes, 61938, 90);
        }

        internal static string TextAt70206Len70()
        {
            return TextEncoding.GetString(EncodedBytes, 70206, 70);
        }

        internal static string TextAt73182Len54()
        {
            return TextEncoding.GetString(EncodedBytes, 73182, 54);
        }

        internal static string TextAt74548Len70()
        {
            return TextEncoding.GetString(EncodedBytes, 74548, 70);
        }

        /// <summary>
        /// A four-byte read. With a two-byte encoding that would be two characters, and with a
        /// one-byte encoding four.
        /// </summary>
        internal static string TextAt16618Len4()
        {
            return TextEncoding.GetString(EncodedBytes, 16618, 4);
        }

        internal static string TextAt36394Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 36394, 40);
        }

        /// <summary>
        /// Lies wholly inside TextAt154Len158, which spans 154 to 311. Bytes 278 to 307 are decoded
        /// both here and as part of that longer string.
        /// </summary>
        internal static string TextAt278Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 278, 30);
        }

        internal static string TextAt80868Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 80868, 32);
        }

        internal static string TextAt18996Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 18996, 36);
        }

        internal static string TextAt34754Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 34754, 26);
        }

        /// <summary>
        /// Ends at 79382 + 32 = 79414. This starts a chain: TextAt79414Len10 runs to 79424,
        /// TextAt79424Len22 to 79446, and TextAt79446Len34 to 79480, with no gaps.
        /// </summary>
        internal static string TextAt79382Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 79382, 32);
        }

        /// <summary>
        /// Shares 24 bytes with TextAt52010Len24; only bytes 52034 and 52035 are read by this slice
        /// alone.
        /// </summary>
        internal static string TextAt52010Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 52010, 26);
        }

        /// <summary>
        /// Ends at 78888, the start of TextAt78888Len46, so the two ranges abut.
        /// </summary>
        internal static string TextAt78860Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 78860, 28);
        }

        /// <summary>
        /// Covers 78614 to 78713, ending 42 bytes before TextAt78756Len12.
        /// </summary>
        internal static string TextAt78614Len100()
        {
            return TextEncoding.GetString(EncodedBytes, 78614, 100);
        }

        internal static string TextAt86296Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 86296, 30);
        }

        /// <summary>
        /// Starts where TextAt85468Len118 ends (85468 + 118 = 85586), so both methods read
        /// neighbouring ranges.
        /// </summary>
        internal static string TextAt85586Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 85586, 36);
        }

        internal static string TextAt25866Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 25866, 26);
        }

        internal static string TextAt52010Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 52010, 24);
        }

        /// <summary>
        /// Reads the first 32 of the 40 bytes read by TextAt36394Len40, an eight-byte difference
        /// rather than the six seen in other pairs.
        /// </summary>
        internal static string TextAt36394Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 36394, 32);
        }

        /// <summary>
        /// Starts right where TextAt154Len158 ends: 154 + 158 = 312.
        /// </summary>
        internal static string TextAt312Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 312, 34);
        }

        internal static string TextAt9790Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 9790, 34);
        }

        internal static string TextAt81644Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 81644, 36);
        }

        internal static string TextAt53782Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 53782, 36);
        }

        internal static string TextAt8284Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 8284, 30);
        }

        internal static string TextAt8954Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 8954, 34);
        }

        /// <summary>
        /// Ends at 7882 + 26 = 7908, where TextAt7908Len40 begins.
        /// </summary>
        internal static string TextAt7882Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 7882, 26);
        }

        /// <summary>
        /// Shares bytes 46782 to 46805 with TextAt46782Len24; the Len28 form adds four more bytes.
        /// </summary>
        internal static string TextAt46782Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 46782, 28);
        }

        internal static string TextAt46782Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 46782, 24);
        }

        /// <summary>
        /// Reads 92 bytes from 82992, ending at 83083.
        /// </summary>
        internal static string TextAt82992Len92()
        {
            return TextEncoding.GetString(EncodedBytes, 82992, 92);
        }

        internal static string TextAt84714Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 84714, 26);
        }

        /// <summary>
        /// Begins where TextAt1862Len46 ends (1862 + 46 = 1908), so these two slices are
        /// contiguous.
        /// </summary>
        internal static string TextAt1908Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 1908, 32);
        }

        internal static string TextAt1304Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 1304, 34);
        }

        internal static string TextAt35092Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 35092, 28);
        }

        /// <summary>
        /// Covers 91136 to 91197.
        /// </summary>
        internal static string TextAt91136Len62()
        {
            return TextEncoding.GetString(EncodedBytes, 91136, 62);
        }

        internal static string TextAt54776Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 54776, 28);
        }

        /// <summary>
        /// Reads 87784 to 87877.
        /// </summary>
        internal static string TextAt87784Len94()
        {
            return TextEncoding.GetString(EncodedBytes, 87784, 94);
        }

        /// <summary>
        /// Starts right after TextAt84250Len130, since 84250 + 130 = 84380.
        /// </summary>
        internal static string TextAt84380Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 84380, 28);
        }

        internal static string TextAt12084Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 12084, 40);
        }

        internal static string TextAt11536Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 11536, 36);
        }

        /// <summary>
        /// Reads 36 bytes from 10780.
        /// </summary>
        internal static string TextAt10780Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 10780, 36);
        }

        internal static string TextAt6646Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 6646, 30);
        }

        internal static string TextAt21824Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 21824, 28);
        }

        /// <summary>
        /// Covers 6120 to 6181. Its first two bytes, 6120 and 6121, are also the last two read by
        /// TextAt6090Len32, which ends at 6122, so the two ranges overlap by two bytes.
        /// </summary>
        internal static string TextAt6120Len62()
        {
            return TextEncoding.GetString(EncodedBytes, 6120, 62);
        }

        /// <summary>
        /// Reads 100 bytes from 46644, ending at 46743, which is 38 bytes before TextAt46782
        /// starts.
        /// </summary>
        internal static string TextAt46644Len100()
        {
            return TextEncoding.GetString(EncodedBytes, 46644, 100);
        }

        internal static string TextAt2894Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 2894, 36);
        }

        internal static string TextAt15100Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 15100, 40);
        }

        /// <summary>
        /// Reads the first 32 of the 40 bytes read by TextAt12960Len40.
        /// </summary>
        internal static string TextAt12960Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 12960, 32);
        }

        internal static string TextAt13858Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 13858, 34);
        }

        /// <summary>
        /// Ends at 12960 + 40 = 13000, exactly where TextAt13000Len24 starts. By contrast,
        /// TextAt12918Len38 ends at 12956, four bytes before this slice.
        /// </summary>
        internal static string TextAt12960Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 12960, 40);
        }

        /// <summary>
        /// Lies inside TextAt9860Len76 (9860 to 9935): bytes 9878 to 9905 are decoded here and also
        /// as part of that longer range.
        /// </summary>
        internal static string TextAt9878Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 9878, 28);
        }

        /// <summary>
        /// Ends at 30800 + 98 = 30898, where both TextAt30898Len24 and TextAt30898Len44 begin.
        /// </summary>
        internal static string TextAt30800Len98()
        {
            return TextEncoding.GetString(EncodedBytes, 30800, 98);
        }

        internal static string TextAt35190Len60()
        {
            return TextEncoding.GetString(EncodedBytes, 35190, 60);
        }

        internal static string TextAt33916Len84()
        {
            return TextEncoding.GetString(EncodedBytes, 33916, 84);
        }

        internal static string TextAt76198Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 76198, 34);
        }

        /// <summary>
        /// One of the longest reads here, at 190 bytes, ending at 25603.
        /// </summary>
        internal static string TextAt25414Len190()
        {
            return TextEncoding.GetString(EncodedBytes, 25414, 190);
        }

        internal static string TextAt28240Len104()
        {
            return TextEncoding.GetString(EncodedBytes, 28240, 104);
        }

        internal static string TextAt69074Len102()
        {
            return TextEncoding.GetString(EncodedBytes, 69074, 102);
        }

        internal static string TextAt16738Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 16738, 46);
        }

        internal static string TextAt23644Len58()
        {
            return TextEncoding.GetString(EncodedBytes, 23644, 58);
        }

        internal static string TextAt22284Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 22284, 10);
        }

        /// <summary>
        /// Starts where TextAt21556Len46 ends, since 21556 + 46 = 21602.
        /// </summary>
        internal static string TextAt21602Len70()
        {
            return TextEncoding.GetString(EncodedBytes, 21602, 70);
        }

        internal static string TextAt19708Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 19708, 38);
        }

        internal static string TextAt8576Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 8576, 14);
        }

        internal static string TextAt18720Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 18720, 36);
        }

        /// <summary>
        /// Spans 9860 to 9935 and contains the 28-byte range of TextAt9878Len28.
        /// </summary>
        internal static string TextAt9860Len76()
        {
            return TextEncoding.GetString(EncodedBytes, 9860, 76);
        }

        internal static string TextAt15566Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 15566, 34);
        }

        internal static string TextAt37886Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 37886, 28);
        }

        internal static string TextAt91572Len76()
        {
            return TextEncoding.GetString(EncodedBytes, 91572, 76);
        }

        internal static string TextAt58916Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 58916, 20);
        }

        internal static string TextAt47028Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 47028, 18);
        }

        /// <summary>
        /// Begins at 13000, right after the 40-byte slice at 12960, and ends at 13023.
        /// </summary>
        internal static string TextAt13000Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 13000, 24);
        }

        internal static string TextAt45748Len48()
        {
            return TextEncoding.GetString(EncodedBytes, 45748, 48);
        }

        internal static string TextAt44518Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 44518, 16);
        }

        internal static string TextAt44014Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 44014, 24);
        }

        /// <summary>
        /// Ends at 11050 + 36 = 11086, which is exactly where TextAt11086Len114 starts.
        /// </summary>
        internal static string TextAt11050Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 11050, 36);
        }

        internal static string TextAt87432Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 87432, 28);
        }

        internal static string TextAt43246Len52()
        {
            return TextEncoding.GetString(EncodedBytes, 43246, 52);
        }

        internal static string TextAt42184Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 42184, 18);
        }

        internal static string TextAt41934Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 41934, 24);
        }

        internal static string TextAt6526Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 6526, 30);
        }

        internal static string TextAt40982Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 40982, 34);
        }

        internal static string TextAt40426Len48()
        {
            return TextEncoding.GetString(EncodedBytes, 40426, 48);
        }

        /// <summary>
        /// Ends at 39164 + 70 = 39234, where TextAt39234Len22 begins.
        /// </summary>
        internal static string TextAt39164Len70()
        {
            return TextEncoding.GetString(EncodedBytes, 39164, 70);
        }

        /// <summary>
        /// Falls inside TextAt52646Len110 (52646 to 52755): its bytes 52658 to 52671 are also part
        /// of that longer decode.
        /// </summary>
        internal static string TextAt52658Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 52658, 14);
        }

        /// <summary>
        /// Lies within TextAt1982Len78, which spans 1982 to 2059, so bytes 2012 to 2033 are read by
        /// both methods.
        /// </summary>
        internal static string TextAt2012Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 2012, 22);
        }

        internal static string TextAt82208Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 82208, 56);
        }

        internal static string TextAt77438Len60()
        {
            return TextEncoding.GetString(EncodedBytes, 77438, 60);
        }

        internal static string TextAt79196Len54()
        {
            return TextEncoding.GetString(EncodedBytes, 79196, 54);
        }

        internal static string TextAt14108Len42()
        {
            return TextEncoding.GetString(EncodedBytes, 14108, 42);
        }

        internal static string TextAt12918Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 12918, 38);
        }

        /// <summary>
        /// Starts at 77516 + 40 = 77556, directly after TextAt77516Len40, and runs to 77609.
        /// </summary>
        internal static string TextAt77556Len54()
        {
            return TextEncoding.GetString(EncodedBytes, 77556, 54);
        }

        /// <summary>
        /// Ends at 76490 + 56 = 76546, where TextAt76546Len40 begins.
        /// </summary>
        internal static string TextAt76490Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 76490, 56);
        }

        internal static string TextAt10720Len42()
        {
            return TextEncoding.GetString(EncodedBytes, 10720, 42);
        }

        internal static string TextAt9366Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 9366, 38);
        }

        internal static string TextAt8406Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 8406, 30);
        }

        internal static string TextAt72690Len54()
        {
            return TextEncoding.GetString(EncodedBytes, 72690, 54);
        }

        internal static string TextAt7288Len42()
        {
            return TextEncoding.GetString(EncodedBytes, 7288, 42);
        }

        internal static string TextAt6306Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 6306, 38);
        }

        internal static string TextAt70444Len48()
        {
            return TextEncoding.GetString(EncodedBytes, 70444, 48);
        }

        internal static string TextAt4552Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 4552, 36);
        }

        internal static string TextAt3672Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 3672, 32);
        }

        internal static string TextAt3062Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 3062, 32);
        }

        /// <summary>
        /// Reads 52 bytes from 2134.
        /// </summary>
        internal static string TextAt2134Len52()
        {
            return TextEncoding.GetString(EncodedBytes, 2134, 52);
        }

        internal static string TextAt926Len52()
        {
            return TextEncoding.GetString(EncodedBytes, 926, 52);
        }

        internal static string TextAt64864Len54()
        {
            return TextEncoding.GetString(EncodedBytes, 64864, 54);
        }

        internal static string TextAt14918Len42()
        {
            return TextEncoding.GetString(EncodedBytes, 14918, 42);
        }

        internal static string TextAt63138Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 63138, 38);
        }

        internal static string TextAt62066Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 62066, 26);
        }

        internal static string TextAt61720Len50()
        {
            return TextEncoding.GetString(EncodedBytes, 61720, 50);
        }

        internal static string TextAt60930Len50()
        {
            return TextEncoding.GetString(EncodedBytes, 60930, 50);
        }

        /// <summary>
        /// Covers 60104 to 60131.
        /// </summary>
        internal static string TextAt60104Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 60104, 28);
        }

        internal static string TextAt59416Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 59416, 24);
        }

        internal static string TextAt58802Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 58802, 56);
        }

        internal static string TextAt57766Len58()
        {
            return TextEncoding.GetString(EncodedBytes, 57766, 58);
        }

        /// <summary>
        /// Starts where TextAt56024Len6 ends (56024 + 6 = 56030) and runs 66 bytes to 56095.
        /// </summary>
        internal static string TextAt56030Len66()
        {
            return TextEncoding.GetString(EncodedBytes, 56030, 66);
        }

        internal static string TextAt48792Len62()
        {
            return TextEncoding.GetString(EncodedBytes, 48792, 62);
        }

        internal static string TextAt53392Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 53392, 56);
        }

        internal static string TextAt18654Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 18654, 26);
        }

        internal static string TextAt51402Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 51402, 22);
        }

        /// <summary>
        /// Spans 1982 to 2059 and encloses the 22-byte range of TextAt2012Len22.
        /// </summary>
        internal static string TextAt1982Len78()
        {
            return TextEncoding.GetString(EncodedBytes, 1982, 78);
        }

        internal static string TextAt49748Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 49748, 20);
        }

        /// <summary>
        /// Lies inside TextAt11086Len114 (11086 to 11199): 11170 + 24 = 11194 is not past 11200, so
        /// every byte of this slice is also in that longer one.
        /// </summary>
        internal static string TextAt11170Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 11170, 24);
        }

        internal static string TextAt79424Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 79424, 22);
        }

        internal static string TextAt83508Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 83508, 14);
        }

        /// <summary>
        /// Ends at 1654 + 44 = 1698. It splits exactly into TextAt1654Len24 (1654 to 1677) and
        /// TextAt1678Len20 (1678 to 1697), because 24 + 20 = 44.
        /// </summary>
        internal static string TextAt1654Len44()
        {
            return TextEncoding.GetString(EncodedBytes, 1654, 44);
        }

        /// <summary>
        /// Shares its start with TextAt6238Len34. TextAt6240Len32 starts two bytes later yet ends
        /// at the same 6272, so three methods read parts of this 66-byte range.
        /// </summary>
        internal static string TextAt6238Len66()
        {
            return TextEncoding.GetString(EncodedBytes, 6238, 66);
        }

        internal static string TextAt4722Len50()
        {
            return TextEncoding.GetString(EncodedBytes, 4722, 50);
        }

        internal static string TextAt48312Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 48312, 22);
        }

        internal static string TextAt3370Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 3370, 24);
        }

        internal static string TextAt3006Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 3006, 26);
        }

        internal static string TextAt46994Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 46994, 34);
        }

        /// <summary>
        /// Spans 1622 to 1725. It holds all of TextAt1654Len44 and therefore both halves that
        /// TextAt1654Len24 and TextAt1678Len20 read.
        /// </summary>
        internal static string TextAt1622Len104()
        {
            return TextEncoding.GetString(EncodedBytes, 1622, 104);
        }

        internal static string TextAt91854Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 91854, 36);
        }

        /// <summary>
        /// Reads the first 16 of the 50 bytes that TextAt4722Len50 reads.
        /// </summary>
        internal static string TextAt4722Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 4722, 16);
        }

        /// <summary>
        /// Reads 126 bytes from 90714, ending at 90839.
        /// </summary>
        internal static string TextAt90714Len126()
        {
            return TextEncoding.GetString(EncodedBytes, 90714, 126);
        }

        internal static string TextAt88686Len50()
        {
            return TextEncoding.GetString(EncodedBytes, 88686, 50);
        }

        /// <summary>
        /// Ends at 84380, where TextAt84380Len28 starts.
        /// </summary>
        internal static string TextAt84250Len130()
        {
            return TextEncoding.GetString(EncodedBytes, 84250, 130);
        }

        /// <summary>
        /// Covers 6238 to 6271, and TextAt6240Len32 reads the same range minus its first two bytes.
        /// </summary>
        internal static string TextAt6238Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 6238, 34);
        }

        internal static string TextAt84554Len54()
        {
            return TextEncoding.GetString(EncodedBytes, 84554, 54);
        }

        /// <summary>
        /// The second half of the 44-byte slice at 1654: it starts at 1654 + 24 = 1678, where the
        /// Len24 method stops.
        /// </summary>
        internal static string TextAt1678Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 1678, 20);
        }

        internal static string TextAt12542Len74()
        {
            return TextEncoding.GetString(EncodedBytes, 12542, 74);
        }

        internal static string TextAt11864Len48()
        {
            return TextEncoding.GetString(EncodedBytes, 11864, 48);
        }

        internal static string TextAt10318Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 10318, 26);
        }

        internal static string TextAt9484Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 9484, 30);
        }

        internal static string TextAt53634Len76()
        {
            return TextEncoding.GetString(EncodedBytes, 53634, 76);
        }

        internal static string TextAt7640Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 7640, 12);
        }

        /// <summary>
        /// The first half of the 44-byte slice at 1654, covering 1654 to 1677.
        /// </summary>
        internal static string TextAt1654Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 1654, 24);
        }

        internal static string TextAt26730Len98()
        {
            return TextEncoding.GetString(EncodedBytes, 26730, 98);
        }

        internal static string TextAt70572Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 70572, 26);
        }

        internal static string TextAt69702Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 69702, 32);
        }

        internal static string TextAt21932Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 21932, 34);
        }

        internal static string TextAt21282Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 21282, 24);
        }

        /// <summary>
        /// Shares 24 bytes with TextAt3006Len26; the Len26 form adds bytes 3030 and 3031.
        /// </summary>
        internal static string TextAt3006Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 3006, 24);
        }

        internal static string TextAt10244Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 10244, 28);
        }

        internal static string TextAt18442Len84()
        {
            return TextEncoding.GetString(EncodedBytes, 18442, 84);
        }

        /// <summary>
        /// Starts two bytes into TextAt6238Len34 and ends at the same 6272 (6240 + 32). With a
        /// two-byte encoding, that would drop exactly the first character.
        /// </summary>
        internal static string TextAt6240Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 6240, 32);
        }

        /// <summary>
        /// Ends at 6090 + 32 = 6122, which overlaps the start of TextAt6120Len62 by two bytes.
        /// </summary>
        internal static string TextAt6090Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 6090, 32);
        }

        /// <summary>
        /// The first part of TextAt30898Len44, covering 30898 to 30921.
        /// </summary>
        internal static string TextAt30898Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 30898, 24);
        }

        /// <summary>
        /// Starts at 30898 + 24 = 30922, right after TextAt30898Len24, and ends at 30942, the same
        /// end as TextAt30898Len44.
        /// </summary>
        internal static string TextAt30922Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 30922, 20);
        }

        /// <summary>
        /// Covers exactly the two back-to-back slices read by TextAt30898Len24 and
        /// TextAt30922Len20, since 24 + 20 = 44. The single decode may differ from joining those
        /// two results if a multi-byte character straddles 30922.
        /// </summary>
        internal static string TextAt30898Len44()
        {
            return TextEncoding.GetString(EncodedBytes, 30898, 44);
        }

        /// <summary>
        /// Ends at 41472 + 150 = 41622, exactly where TextAt41622Len24 begins.
        /// </summary>
        internal static string TextAt41472Len150()
        {
            return TextEncoding.GetString(EncodedBytes, 41472, 150);
        }

        internal static string TextAt84762Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 84762, 26);
        }

        internal static string TextAt48712Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 48712, 34);
        }

        /// <summary>
        /// Starts at 37454 + 36 = 37490, right after TextAt37454Len36, and runs 190 bytes to 37679.
        /// </summary>
        internal static string TextAt37490Len190()
        {
            return TextEncoding.GetString(EncodedBytes, 37490, 190);
        }

        internal static string TextAt80900Len84()
        {
            return TextEncoding.GetString(EncodedBytes, 80900, 84);
        }

        /// <summary>
        /// Ends at 32550 + 36 = 32586, where TextAt32586Len22 starts.
        /// </summary>
        internal static string TextAt32550Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 32550, 36);
        }

        internal static string TextAt31862Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 31862, 18);
        }

        internal static string TextAt32586Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 32586, 22);
        }

        /// <summary>
        /// Ends at 78262 + 12 = 78274, where TextAt78274Len14 begins.
        /// </summary>
        internal static string TextAt78262Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 78262, 12);
        }

        internal static string TextAt51110Len104()
        {
            return TextEncoding.GetString(EncodedBytes, 51110, 104);
        }

        internal static string TextAt47940Len116()
        {
            return TextEncoding.GetString(EncodedBytes, 47940, 116);
        }

        internal static string TextAt92026Len64()
        {
            return TextEncoding.GetString(EncodedBytes, 92026, 64);
        }

        internal static string TextAt90500Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 90500, 26);
        }

        internal static string TextAt90322Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 90322, 34);
        }

        /// <summary>
        /// Ends at 42932 + 88 = 43020, the start of TextAt43020Len18.
        /// </summary>
        internal static string TextAt42932Len88()
        {
            return TextEncoding.GetString(EncodedBytes, 42932, 88);
        }

        /// <summary>
        /// The second-longest read in this class, at 212 bytes, covering 27020 to 27231.
        /// </summary>
        internal static string TextAt27020Len212()
        {
            return TextEncoding.GetString(EncodedBytes, 27020, 212);
        }

        internal static string TextAt68070Len58()
        {
            return TextEncoding.GetString(EncodedBytes, 68070, 58);
        }

        internal static string TextAt21556Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 21556, 46);
        }

        internal static string TextAt66092Len52()
        {
            return TextEncoding.GetString(EncodedBytes, 66092, 52);
        }

        internal static string TextAt65140Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 65140, 34);
        }

        internal static string TextAt64134Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 64134, 38);
        }

        /// <summary>
        /// Reads 214 bytes from 17474, ending at 17687.
        /// </summary>
        internal static string TextAt17474Len214()
        {
            return TextEncoding.GetString(EncodedBytes, 17474, 214);
        }

        /// <summary>
        /// The longest read here, at 260 bytes, spanning 59618 to 59877.
        /// </summary>
        internal static string TextAt59618Len260()
        {
            return TextEncoding.GetString(EncodedBytes, 59618, 260);
        }

        internal static string TextAt53914Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 53914, 46);
        }

        internal static string TextAt84536Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 84536, 18);
        }

        internal static string TextAt53064Len84()
        {
            return TextEncoding.GetString(EncodedBytes, 53064, 84);
        }

        /// <summary>
        /// Covers 30528 to 30717.
        /// </summary>
        internal static string TextAt30528Len190()
        {
            return TextEncoding.GetString(EncodedBytes, 30528, 190);
        }

        /// <summary>
        /// Ends at 65844 + 60 = 65904, where TextAt65904Len14 starts.
        /// </summary>
        internal static string TextAt65844Len60()
        {
            return TextEncoding.GetString(EncodedBytes, 65844, 60);
        }

        internal static string TextAt16288Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 16288, 40);
        }

        internal static string TextAt13100Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 13100, 24);
        }

        /// <summary>
        /// Spans 11086 to 11199, starting right after TextAt11050Len36 and containing the range of
        /// TextAt11170Len24.
        /// </summary>
        internal static string TextAt11086Len114()
        {
            return TextEncoding.GetString(EncodedBytes, 11086, 114);
        }

        internal static string TextAt57148Len44()
        {
            return TextEncoding.GetString(EncodedBytes, 57148, 44);
        }

        internal static string TextAt7908Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 7908, 40);
        }

        internal static string TextAt7162Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 7162, 26);
        }

        internal static string TextAt54148Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 54148, 30);
        }

        internal static string TextAt5600Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 5600, 40);
        }

        /// <summary>
        /// Spans 52646 to 52755. It encloses TextAt52658Len14 and ends one byte before
        /// TextAt52756Len38 starts.
        /// </summary>
        internal static string TextAt52646Len110()
        {
            return TextEncoding.GetString(EncodedBytes, 52646, 110);
        }

        internal static string TextAt50334Len76()
        {
            return TextEncoding.GetString(EncodedBytes, 50334, 76);
        }

        /// <summary>
        /// Spans 154 to 311. It contains the range of TextAt278Len30 and stops exactly where
        /// TextAt312Len34 begins.
        /// </summary>
        internal static string TextAt154Len158()
        {
            return TextEncoding.GetString(EncodedBytes, 154, 158);
        }

        internal static string TextAt89908Len44()
        {
            return TextEncoding.GetString(EncodedBytes, 89908, 44);
        }

        /// <summary>
        /// Starts at 87432 + 28 = 87460, right after TextAt87432Len28.
        /// </summary>
        internal static string TextAt87460Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 87460, 28);
        }

        internal static string TextAt41622Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 41622, 24);
        }

        internal static string TextAt86394Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 86394, 56);
        }

        internal static string TextAt39654Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 39654, 40);
        }

        internal static string TextAt78088Len78()
        {
            return TextEncoding.GetString(EncodedBytes, 78088, 78);
        }

        internal static string TextAt19754Len50()
        {
            return TextEncoding.GetString(EncodedBytes, 19754, 50);
        }

        /// <summary>
        /// Part of a contiguous chain: TextAt92514Len14 ends at 92528, TextAt92528Len38 at 92566,
        /// this slice at 92702, and TextAt92702Len70 at 92772.
        /// </summary>
        internal static string TextAt92566Len136()
        {
            return TextEncoding.GetString(EncodedBytes, 92566, 136);
        }

        internal static string TextAt33868Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 33868, 10);
        }

        /// <summary>
        /// Ends at 24712 + 18 = 24730, where TextAt24730Len22 starts.
        /// </summary>
        internal static string TextAt24712Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 24712, 18);
        }

        internal static string TextAt66670Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 66670, 14);
        }

        internal static string TextAt66278Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 66278, 18);
        }

        internal static string TextAt23396Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 23396, 20);
        }

        internal static string TextAt22968Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 22968, 14);
        }

        internal static string TextAt84696Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 84696, 18);
        }

        internal static string TextAt64732Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 64732, 56);
        }

        internal static string TextAt63704Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 63704, 28);
        }

        internal static string TextAt11824Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 11824, 28);
        }

        internal static string TextAt62380Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 62380, 22);
        }

        internal static string TextAt18880Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 18880, 22);
        }

        internal static string TextAt61660Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 61660, 18);
        }

        internal static string TextAt61310Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 61310, 22);
        }

        internal static string TextAt24730Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 24730, 22);
        }

        internal static string TextAt24082Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 24082, 20);
        }

        internal static string TextAt16834Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 16834, 40);
        }

        internal static string TextAt22414Len70()
        {
            return TextEncoding.GetString(EncodedBytes, 22414, 70);
        }

        internal static string TextAt21202Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 21202, 26);
        }

        internal static string TextAt57238Len68()
        {
            return TextEncoding.GetString(EncodedBytes, 57238, 68);
        }

        internal static string TextAt12286Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 12286, 22);
        }

        internal static string TextAt39234Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 39234, 22);
        }

        internal static string TextAt11598Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 11598, 18);
        }

        /// <summary>
        /// Ends at 54126 + 22 = 54148, which is where TextAt54148Len30 begins.
        /// </summary>
        internal static string TextAt54126Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 54126, 22);
        }

        internal static string TextAt53574Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 53574, 22);
        }

        /// <summary>
        /// Starts right after TextAt53236Len10, since 53236 + 10 = 53246.
        /// </summary>
        internal static string TextAt53246Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 53246, 18);
        }

        internal static string TextAt52918Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 52918, 14);
        }

        internal static string TextAt52484Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 52484, 30);
        }

        internal static string TextAt74674Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 74674, 34);
        }

        internal static string TextAt74176Len50()
        {
            return TextEncoding.GetString(EncodedBytes, 74176, 50);
        }

        internal static string TextAt73018Len30()
        {
            return TextEncoding.GetString(EncodedBytes, 73018, 30);
        }

        internal static string TextAt72278Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 72278, 46);
        }

        internal static string TextAt29034Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 29034, 22);
        }

        internal static string TextAt32522Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 32522, 22);
        }

        internal static string TextAt75252Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 75252, 14);
        }

        internal static string TextAt76306Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 76306, 16);
        }

        internal static string TextAt78392Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 78392, 34);
        }

        internal static string TextAt78190Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 78190, 40);
        }

        internal static string TextAt77352Len56()
        {
            return TextEncoding.GetString(EncodedBytes, 77352, 56);
        }

        internal static string TextAt78888Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 78888, 46);
        }

        internal static string TextAt55120Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 55120, 38);
        }

        internal static string TextAt3516Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 3516, 46);
        }

        internal static string TextAt2776Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 2776, 36);
        }

        internal static string TextAt1862Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 1862, 46);
        }

        internal static string TextAt608Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 608, 38);
        }

        /// <summary>
        /// Starts at 92514 + 14 = 92528 and ends at 92566, where the 136-byte slice begins.
        /// </summary>
        internal static string TextAt92528Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 92528, 38);
        }

        internal static string TextAt91710Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 91710, 46);
        }

        internal static string TextAt90962Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 90962, 38);
        }

        internal static string TextAt90088Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 90088, 36);
        }

        /// <summary>
        /// Reads 36 bytes from 47268.
        /// </summary>
        internal static string TextAt47268Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 47268, 36);
        }

        internal static string TextAt89146Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 89146, 28);
        }

        internal static string TextAt88502Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 88502, 26);
        }

        internal static string TextAt45244Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 45244, 18);
        }

        internal static string TextAt87300Len84()
        {
            return TextEncoding.GetString(EncodedBytes, 87300, 84);
        }

        internal static string TextAt43020Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 43020, 18);
        }

        /// <summary>
        /// Covers 85468 to 85585 and is directly followed by TextAt85586Len36.
        /// </summary>
        internal static string TextAt85468Len118()
        {
            return TextEncoding.GetString(EncodedBytes, 85468, 118);
        }

        internal static string TextAt40508Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 40508, 10);
        }

        /// <summary>
        /// Its four bytes, 15040 to 15043, are the last four of TextAt15038Len6's range, since both
        /// ranges end at 15044.
        /// </summary>
        internal static string TextAt15040Len4()
        {
            return TextEncoding.GetString(EncodedBytes, 15040, 4);
        }

        internal static string TextAt82666Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 82666, 46);
        }

        internal static string TextAt81930Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 81930, 38);
        }

        internal static string TextAt81206Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 81206, 36);
        }

        internal static string TextAt37454Len36()
        {
            return TextEncoding.GetString(EncodedBytes, 37454, 36);
        }

        internal static string TextAt79446Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 79446, 34);
        }

        internal static string TextAt66392Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 66392, 16);
        }

        internal static string TextAt6442Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 6442, 32);
        }

        internal static string TextAt5482Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 5482, 22);
        }

        internal static string TextAt4866Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 4866, 16);
        }

        internal static string TextAt4670Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 4670, 18);
        }

        internal static string TextAt48462Len32()
        {
            return TextEncoding.GetString(EncodedBytes, 48462, 32);
        }

        internal static string TextAt34210Len64()
        {
            return TextEncoding.GetString(EncodedBytes, 34210, 64);
        }

        internal static string TextAt42096Len58()
        {
            return TextEncoding.GetString(EncodedBytes, 42096, 58);
        }

        /// <summary>
        /// Its end, 92702 + 70 = 92772, is the highest end index used in this class, so
        /// EncodedBytes must be at least 92772 bytes long.
        /// </summary>
        internal static string TextAt92702Len70()
        {
            return TextEncoding.GetString(EncodedBytes, 92702, 70);
        }

        /// <summary>
        /// Reads 30176 to 30281.
        /// </summary>
        internal static string TextAt30176Len106()
        {
            return TextEncoding.GetString(EncodedBytes, 30176, 106);
        }

        internal static string TextAt79074Len58()
        {
            return TextEncoding.GetString(EncodedBytes, 79074, 58);
        }

        internal static string TextAt35282Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 35282, 12);
        }

        internal static string TextAt42430Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 42430, 14);
        }

        /// <summary>
        /// A six-byte read. Many six-byte accessors follow, and each takes its own start index.
        /// </summary>
        internal static string TextAt79536Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 79536, 6);
        }

        /// <summary>
        /// Sits between TextAt79382Len32 and TextAt79424Len22 with no gap on either side: 79414 +
        /// 10 = 79424.
        /// </summary>
        internal static string TextAt79414Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 79414, 10);
        }

        internal static string TextAt79160Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 79160, 6);
        }

        /// <summary>
        /// Ends at 79052 + 22 = 79074, where TextAt79074Len58 begins.
        /// </summary>
        internal static string TextAt79052Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 79052, 22);
        }

        internal static string TextAt41436Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 41436, 6);
        }

        internal static string TextAt78756Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 78756, 12);
        }

        internal static string TextAt4440Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 4440, 6);
        }

        internal static string TextAt78480Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 78480, 16);
        }

        internal static string TextAt78330Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 78330, 6);
        }

        /// <summary>
        /// Starts where TextAt78262Len12 stops and covers 78274 to 78287.
        /// </summary>
        internal static string TextAt78274Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 78274, 14);
        }

        internal static string TextAt40088Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 40088, 6);
        }

        internal static string TextAt39792Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 39792, 14);
        }

        internal static string TextAt2814Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 2814, 6);
        }

        /// <summary>
        /// Ends at 77556, the start of TextAt77556Len54.
        /// </summary>
        internal static string TextAt77516Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 77516, 40);
        }

        internal static string TextAt10350Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 10350, 6);
        }

        internal static string TextAt76546Len40()
        {
            return TextEncoding.GetString(EncodedBytes, 76546, 40);
        }

        internal static string TextAt7198Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 7198, 6);
        }

        internal static string TextAt74916Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 74916, 18);
        }

        internal static string TextAt37246Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 37246, 6);
        }

        /// <summary>
        /// The first link of the chain that runs through 92528 and 92566 to 92772.
        /// </summary>
        internal static string TextAt92514Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 92514, 14);
        }

        internal static string TextAt74380Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 74380, 6);
        }

        /// <summary>
        /// Ends at 74352 + 28 = 74380, exactly where TextAt74380Len6 begins.
        /// </summary>
        internal static string TextAt74352Len28()
        {
            return TextEncoding.GetString(EncodedBytes, 74352, 28);
        }

        internal static string TextAt73676Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 73676, 6);
        }

        internal static string TextAt73608Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 73608, 20);
        }

        /// <summary>
        /// Begins two bytes after TextAt3516Len46 ends at 3562.
        /// </summary>
        internal static string TextAt3564Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 3564, 6);
        }

        internal static string TextAt72852Len54()
        {
            return TextEncoding.GetString(EncodedBytes, 72852, 54);
        }

        internal static string TextAt71946Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 71946, 6);
        }

        internal static string TextAt89598Len38()
        {
            return TextEncoding.GetString(EncodedBytes, 89598, 38);
        }

        internal static string TextAt71216Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 71216, 6);
        }

        internal static string TextAt33682Len18()
        {
            return TextEncoding.GetString(EncodedBytes, 33682, 18);
        }

        internal static string TextAt70680Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 70680, 6);
        }

        internal static string TextAt70618Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 70618, 14);
        }

        internal static string TextAt30394Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 30394, 6);
        }

        internal static string TextAt32636Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 32636, 20);
        }

        internal static string TextAt69400Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 69400, 6);
        }

        internal static string TextAt69310Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 69310, 20);
        }

        internal static string TextAt49248Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 49248, 6);
        }

        internal static string TextAt31610Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 31610, 14);
        }

        /// <summary>
        /// Starts at 68070 + 58 = 68128, directly after TextAt68070Len58.
        /// </summary>
        internal static string TextAt68128Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 68128, 6);
        }

        internal static string TextAt67996Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 67996, 14);
        }

        internal static string TextAt67824Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 67824, 6);
        }

        internal static string TextAt67738Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 67738, 10);
        }

        internal static string TextAt30382Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 30382, 6);
        }

        internal static string TextAt30146Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 30146, 24);
        }

        internal static string TextAt84626Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 84626, 6);
        }

        internal static string TextAt29870Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 29870, 6);
        }

        internal static string TextAt66354Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 66354, 16);
        }

        /// <summary>
        /// Ends at 66086 + 6 = 66092, where TextAt66092Len52 starts.
        /// </summary>
        internal static string TextAt66086Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 66086, 6);
        }

        internal static string TextAt65904Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 65904, 14);
        }

        internal static string TextAt28970Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 28970, 6);
        }

        internal static string TextAt65398Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 65398, 14);
        }

        internal static string TextAt65194Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 65194, 6);
        }

        internal static string TextAt64960Len44()
        {
            return TextEncoding.GetString(EncodedBytes, 64960, 44);
        }

        internal static string TextAt64042Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 64042, 6);
        }

        internal static string TextAt63932Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 63932, 14);
        }

        internal static string TextAt63674Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 63674, 6);
        }

        internal static string TextAt7014Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 7014, 12);
        }

        internal static string TextAt63498Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 63498, 6);
        }

        internal static string TextAt81192Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 81192, 14);
        }

        internal static string TextAt26038Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 26038, 6);
        }

        internal static string TextAt62708Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 62708, 14);
        }

        /// <summary>
        /// Starts at 62192 + 6 = 62198, right after TextAt62192Len6, and ends at 62204.
        /// </summary>
        internal static string TextAt62198Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 62198, 6);
        }

        /// <summary>
        /// Begins where TextAt61938Len90 ends: 61938 + 90 = 62028.
        /// </summary>
        internal static string TextAt62028Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 62028, 12);
        }

        internal static string TextAt23094Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 23094, 6);
        }

        /// <summary>
        /// Starts at 61720 + 50 = 61770, directly after TextAt61720Len50.
        /// </summary>
        internal static string TextAt61770Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 61770, 16);
        }

        internal static string TextAt61386Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 61386, 6);
        }

        internal static string TextAt61270Len34()
        {
            return TextEncoding.GetString(EncodedBytes, 61270, 34);
        }

        internal static string TextAt60766Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 60766, 6);
        }

        internal static string TextAt60712Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 60712, 12);
        }

        internal static string TextAt60540Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 60540, 6);
        }

        internal static string TextAt23008Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 23008, 26);
        }

        internal static string TextAt22200Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 22200, 6);
        }

        internal static string TextAt22084Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 22084, 16);
        }

        /// <summary>
        /// Ends at 77432 + 6 = 77438, where TextAt77438Len60 starts.
        /// </summary>
        internal static string TextAt77432Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 77432, 6);
        }

        /// <summary>
        /// Starts at 58916 + 20 = 58936, right after TextAt58916Len20.
        /// </summary>
        internal static string TextAt58936Len48()
        {
            return TextEncoding.GetString(EncodedBytes, 58936, 48);
        }

        internal static string TextAt20604Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 20604, 6);
        }

        internal static string TextAt57944Len12()
        {
            return TextEncoding.GetString(EncodedBytes, 57944, 12);
        }

        internal static string TextAt57644Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 57644, 6);
        }

        internal static string TextAt57382Len46()
        {
            return TextEncoding.GetString(EncodedBytes, 57382, 46);
        }

        /// <summary>
        /// Covers 56024 to 56029 and is followed at once by the 66-byte slice at 56030.
        /// </summary>
        internal static string TextAt56024Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 56024, 6);
        }

        internal static string TextAt55842Len22()
        {
            return TextEncoding.GetString(EncodedBytes, 55842, 22);
        }

        internal static string TextAt50946Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 50946, 6);
        }

        /// <summary>
        /// Covers 55302 to 55311 and leads straight into the two slices at 55312.
        /// </summary>
        internal static string TextAt55302Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 55302, 10);
        }

        internal static string TextAt55088Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 55088, 6);
        }

        internal static string TextAt54918Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 54918, 10);
        }

        internal static string TextAt17254Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 17254, 6);
        }

        internal static string TextAt54568Len26()
        {
            return TextEncoding.GetString(EncodedBytes, 54568, 26);
        }

        internal static string TextAt53758Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 53758, 6);
        }

        /// <summary>
        /// Starts at 71946 + 6 = 71952, right after TextAt71946Len6.
        /// </summary>
        internal static string TextAt71952Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 71952, 16);
        }

        internal static string TextAt71812Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 71812, 6);
        }

        /// <summary>
        /// Ends at 53236 + 10 = 53246, where TextAt53246Len18 begins.
        /// </summary>
        internal static string TextAt53236Len10()
        {
            return TextEncoding.GetString(EncodedBytes, 53236, 10);
        }

        internal static string TextAt52984Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 52984, 6);
        }

        internal static string TextAt52822Len24()
        {
            return TextEncoding.GetString(EncodedBytes, 52822, 24);
        }

        /// <summary>
        /// Covers 15038 to 15043. Its last four bytes are also the whole range of TextAt15040Len4.
        /// </summary>
        internal static string TextAt15038Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 15038, 6);
        }

        internal static string TextAt52040Len16()
        {
            return TextEncoding.GetString(EncodedBytes, 52040, 16);
        }

        internal static string TextAt32380Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 32380, 6);
        }

        internal static string TextAt51354Len14()
        {
            return TextEncoding.GetString(EncodedBytes, 51354, 14);
        }

        internal static string TextAt51032Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 51032, 6);
        }

        /// <summary>
        /// Ends at 50942, four bytes before TextAt50946Len6 starts.
        /// </summary>
        internal static string TextAt50922Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 50922, 20);
        }

        internal static string TextAt31198Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 31198, 6);
        }

        internal static string TextAt13366Len20()
        {
            return TextEncoding.GetString(EncodedBytes, 13366, 20);
        }

        internal static string TextAt50064Len6()
        {
            return TextEncoding.GetString(EncodedBytes, 50064, 6);
        }

        /// <summary>
        /// The only eight-byte read in this class, covering 49942 to 49949. Like the others, it
        /// decodes afresh on every call.
        /// </summary>
        internal static string TextAt49942Len8()
        {
            return TextEncoding.GetString(EncodedBytes, 49942, 8);
        }
    }
}
