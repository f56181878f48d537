/*
 * Each of the 421 static methods returns a fixed string by passing the class's EncodedBytes
 * buffer, a start index and a byte count to TextEncoding.GetString. Nothing here writes state or
 * keeps a cache, so the methods can be called in any order and every call decodes its slice again.
 * The slices are not disjoint: many share a start, share an end, contain one another or sit back
 * to back. Editing any byte range of EncodedBytes therefore changes the result of every method
 * whose slice covers it. Every start index and every byte count here is even, and the highest
 * slice end is 40266.
 */
namespace App.Resources
{
	internal sealed partial class StringTable
	{
		/// <summary>
		/// Covers indices 39582 to 39601, since 39582 + 20 = 39602 is the first byte it does not
		/// read. BlobText091 starts at 39602, so the two slices are adjacent, and a larger count
		/// here would read into BlobText091's bytes.
		/// </summary>
		internal static string BlobText001() { return TextEncoding.GetString(EncodedBytes, 39582, 20); }
		/// <summary>
		/// Ends at index 30858, the start of BlobText332's slice, so the two ranges abut with no
		/// gap.
		/// </summary>
		internal static string BlobText002() { return TextEncoding.GetString(EncodedBytes, 30846, 12); }
		internal static string BlobText003() { return TextEncoding.GetString(EncodedBytes, 13744, 40); }
		internal static string BlobText004() { return TextEncoding.GetString(EncodedBytes, 6466, 56); }
		internal static string BlobText005() { return TextEncoding.GetString(EncodedBytes, 20588, 36); }
		internal static string BlobText006() { return TextEncoding.GetString(EncodedBytes, 21390, 26); }
		internal static string BlobText007() { return TextEncoding.GetString(EncodedBytes, 12794, 10); }
		internal static string BlobText008() { return TextEncoding.GetString(EncodedBytes, 38386, 32); }
		internal static string BlobText009() { return TextEncoding.GetString(EncodedBytes, 37058, 8); }
		internal static string BlobText010() { return TextEncoding.GetString(EncodedBytes, 30882, 14); }
		internal static string BlobText011() { return TextEncoding.GetString(EncodedBytes, 36738, 16); }
		/// <summary>
		/// Starts at 33710, where BlobText258's 90-byte slice from 33620 ends, so these two
		/// accessors read consecutive runs of EncodedBytes.
		/// </summary>
		internal static string BlobText012() { return TextEncoding.GetString(EncodedBytes, 33710, 24); }
		/// <summary>
		/// Begins at 35606, the end of BlobText378's slice (35584 + 22), so the two slices are back
		/// to back.
		/// </summary>
		internal static string BlobText013() { return TextEncoding.GetString(EncodedBytes, 35606, 26); }
		/// <summary>
		/// Begins right after BlobText341's slice (34712 + 24 = 34736), so the two read adjacent
		/// ranges.
		/// </summary>
		internal static string BlobText014() { return TextEncoding.GetString(EncodedBytes, 34736, 32); }
		internal static string BlobText015() { return TextEncoding.GetString(EncodedBytes, 34390, 20); }
		/// <summary>
		/// Starts at 34136, immediately after BlobText275's six bytes at 34130 to 34135.
		/// </summary>
		internal static string BlobText016() { return TextEncoding.GetString(EncodedBytes, 34136, 34); }
		internal static string BlobText017() { return TextEncoding.GetString(EncodedBytes, 33564, 34); }
		internal static string BlobText018() { return TextEncoding.GetString(EncodedBytes, 32914, 38); }
		internal static string BlobText019() { return TextEncoding.GetString(EncodedBytes, 3256, 20); }
		internal static string BlobText020() { return TextEncoding.GetString(EncodedBytes, 32106, 20); }
		internal static string BlobText021() { return TextEncoding.GetString(EncodedBytes, 25122, 26); }
		/// <summary>
		/// This is the last link in a chain of touching slices. BlobText246 reads 24724 to 24771,
		/// BlobText287 reads 24772 to 24809, BlobText164 reads 24810 to 24829, and this one reads
		/// 24830 to 24845.
		/// </summary>
		internal static string BlobText022() { return TextEncoding.GetString(EncodedBytes, 24830, 16); }
		internal static string BlobText023() { return TextEncoding.GetString(EncodedBytes, 24416, 16); }
		internal static string BlobText024() { return TextEncoding.GetString(EncodedBytes, 31812, 18); }
		internal static string BlobText025() { return TextEncoding.GetString(EncodedBytes, 252, 8); }
		/// <summary>
		/// Its eight bytes, 6710 to 6717, fall entirely inside BlobText073's slice of 6700 to 6727,
		/// so the same bytes feed both methods.
		/// </summary>
		internal static string BlobText026() { return TextEncoding.GetString(EncodedBytes, 6710, 8); }
		internal static string BlobText027() { return TextEncoding.GetString(EncodedBytes, 716, 8); }
		internal static string BlobText028() { return TextEncoding.GetString(EncodedBytes, 31556, 22); }
		internal static string BlobText029() { return TextEncoding.GetString(EncodedBytes, 31004, 38); }
		internal static string BlobText030() { return TextEncoding.GetString(EncodedBytes, 30316, 24); }
		internal static string BlobText031() { return TextEncoding.GetString(EncodedBytes, 29878, 8); }
		internal static string BlobText032() { return TextEncoding.GetString(EncodedBytes, 29786, 20); }
		/// <summary>
		/// Part of an unbroken run: BlobText322 reads 29426 to 29455, this method reads 29456 to
		/// 29483, and BlobText413 reads 29484 to 29489.
		/// </summary>
		internal static string BlobText033() { return TextEncoding.GetString(EncodedBytes, 29456, 28); }
		/// <summary>
		/// Starts at 28498, the end of BlobText106's 30-byte slice from 28468.
		/// </summary>
		internal static string BlobText034() { return TextEncoding.GetString(EncodedBytes, 28498, 42); }
		internal static string BlobText035() { return TextEncoding.GetString(EncodedBytes, 3950, 34); }
		internal static string BlobText036() { return TextEncoding.GetString(EncodedBytes, 27238, 32); }
		internal static string BlobText037() { return TextEncoding.GetString(EncodedBytes, 26792, 32); }
		/// <summary>
		/// Ends at 26282, where BlobText051's six-byte slice begins.
		/// </summary>
		internal static string BlobText038() { return TextEncoding.GetString(EncodedBytes, 26250, 32); }
		internal static string BlobText039() { return TextEncoding.GetString(EncodedBytes, 25784, 36); }
		internal static string BlobText040() { return TextEncoding.GetString(EncodedBytes, 21926, 32); }
		internal static string BlobText041() { return TextEncoding.GetString(EncodedBytes, 18660, 34); }
		internal static string BlobText042() { return TextEncoding.GetString(EncodedBytes, 13064, 34); }
		/// <summary>
		/// Bytes 1490 to 1497 belong to a cluster that ends at index 1498. BlobText165 reads 1462
		/// to 1497, BlobText380 reads 1492 to 1497, and this one reads 1490 to 1497. BlobText324
		/// reads 1478 to 1489, just before it. All four slices lie within BlobText165's range, so
		/// one edit there changes several results at once.
		/// </summary>
		internal static string BlobText043() { return TextEncoding.GetString(EncodedBytes, 1490, 8); }
		/// <summary>
		/// Follows BlobText356 directly: that method reads 17322 to 17375 and this one reads 17376
		/// to 17425.
		/// </summary>
		internal static string BlobText044() { return TextEncoding.GetString(EncodedBytes, 17376, 50); }
		internal static string BlobText045() { return TextEncoding.GetString(EncodedBytes, 13410, 6); }
		internal static string BlobText046() { return TextEncoding.GetString(EncodedBytes, 16336, 32); }
		/// <summary>
		/// Starts at 15866, the index where BlobText400, BlobText402 and BlobText396 all stop, so
		/// it reads the bytes right after that overlapping group.
		/// </summary>
		internal static string BlobText047() { return TextEncoding.GetString(EncodedBytes, 15866, 14); }
		internal static string BlobText048() { return TextEncoding.GetString(EncodedBytes, 15608, 12); }
		internal static string BlobText049() { return TextEncoding.GetString(EncodedBytes, 15342, 28); }
		internal static string BlobText050() { return TextEncoding.GetString(EncodedBytes, 14662, 20); }
		internal static string BlobText051() { return TextEncoding.GetString(EncodedBytes, 26282, 6); }
		internal static string BlobText052() { return TextEncoding.GetString(EncodedBytes, 14230, 8); }
		internal static string BlobText053() { return TextEncoding.GetString(EncodedBytes, 5626, 80); }
		internal static string BlobText054() { return TextEncoding.GetString(EncodedBytes, 21416, 78); }
		/// <summary>
		/// Starts at 2246, the shared end of BlobText406 (2220 + 26) and BlobText385 (2234 + 12),
		/// and runs 82 bytes through index 2327.
		/// </summary>
		internal static string BlobText055() { return TextEncoding.GetString(EncodedBytes, 2246, 82); }
		/// <summary>
		/// Reads 6728 to 6767, and BlobText057 reads the last 34 of those bytes (6734 to 6767).
		/// BlobText069 and BlobText070 repeat the same two starts with two more bytes each, ending
		/// at 6770 instead of 6768.
		/// </summary>
		internal static string BlobText056() { return TextEncoding.GetString(EncodedBytes, 6728, 40); }
		/// <summary>
		/// Shares its start with BlobText070 and its end with BlobText056. Only the two bytes at
		/// 6768 and 6769 separate its range from BlobText070's.
		/// </summary>
		internal static string BlobText057() { return TextEncoding.GetString(EncodedBytes, 6734, 34); }
		/// <summary>
		/// Begins at 19516, right after BlobText297's slice of 19494 to 19515.
		/// </summary>
		internal static string BlobText058() { return TextEncoding.GetString(EncodedBytes, 19516, 50); }
		internal static string BlobText059() { return TextEncoding.GetString(EncodedBytes, 18466, 42); }
		/// <summary>
		/// First of a run of consecutive slices: this one reads 17872 to 17907, then BlobText178
		/// reads 17908 to 17955, BlobText411 reads 17956 to 17977, and BlobText357 reads 17978 to
		/// 18019.
		/// </summary>
		internal static string BlobText060() { return TextEncoding.GetString(EncodedBytes, 17872, 36); }
		/// <summary>
		/// Ends at 17020, where both BlobText144 and BlobText145 start.
		/// </summary>
		internal static string BlobText061() { return TextEncoding.GetString(EncodedBytes, 16980, 40); }
		internal static string BlobText062() { return TextEncoding.GetString(EncodedBytes, 16232, 36); }
		internal static string BlobText063() { return TextEncoding.GetString(EncodedBytes, 14956, 30); }
		internal static string BlobText064() { return TextEncoding.GetString(EncodedBytes, 32240, 38); }
		internal static string BlobText065() { return TextEncoding.GetString(EncodedBytes, 12066, 32); }
		internal static string BlobText066() { return TextEncoding.GetString(EncodedBytes, 12582, 34); }
		internal static string BlobText067() { return TextEncoding.GetString(EncodedBytes, 11764, 28); }
		internal static string BlobText068() { return TextEncoding.GetString(EncodedBytes, 10842, 32); }
		/// <summary>
		/// Same start as BlobText056 but two bytes longer. Its range of 6728 to 6769 covers
		/// BlobText056's entirely, plus bytes 6768 and 6769.
		/// </summary>
		internal static string BlobText069() { return TextEncoding.GetString(EncodedBytes, 6728, 42); }
		internal static string BlobText070() { return TextEncoding.GetString(EncodedBytes, 6734, 36); }
		internal static string BlobText071() { return TextEncoding.GetString(EncodedBytes, 8126, 52); }
		internal static string BlobText072() { return TextEncoding.GetString(EncodedBytes, 7244, 24); }
		/// <summary>
		/// Occupies 6700 to 6727. BlobText393 ends at 6700 where this begins, BlobText026 sits
		/// inside it, and BlobText056 and BlobText069 start at 6728 where it ends.
		/// </summary>
		internal static string BlobText073() { return TextEncoding.GetString(EncodedBytes, 6700, 28); }
		internal static string BlobText074() { return TextEncoding.GetString(EncodedBytes, 7430, 22); }
		/// <summary>
		/// Reads 15450 to 15467, and BlobText401 has the same start with two more bytes.
		/// BlobText082 (15456 to 15467) lies inside it, and BlobText394 (15456 to 15469) overlaps
		/// both.
		/// </summary>
		internal static string BlobText075() { return TextEncoding.GetString(EncodedBytes, 15450, 18); }
		internal static string BlobText076() { return TextEncoding.GetString(EncodedBytes, 5356, 10); }
		/// <summary>
		/// Reads 15848 to 15863, and BlobText079 and BlobText086 end at the same index from later
		/// starts of 15850 and 15856. BlobText400, BlobText402 and BlobText396 repeat those three
		/// starts with two extra bytes each, ending at 15866.
		/// </summary>
		internal static string BlobText077() { return TextEncoding.GetString(EncodedBytes, 15848, 16); }
		internal static string BlobText078() { return TextEncoding.GetString(EncodedBytes, 36076, 10); }
		internal static string BlobText079() { return TextEncoding.GetString(EncodedBytes, 15850, 14); }
		internal static string BlobText080() { return TextEncoding.GetString(EncodedBytes, 22058, 8); }
		internal static string BlobText081() { return TextEncoding.GetString(EncodedBytes, 25000, 20); }
		internal static string BlobText082() { return TextEncoding.GetString(EncodedBytes, 15456, 12); }
		internal static string BlobText083() { return TextEncoding.GetString(EncodedBytes, 35380, 18); }
		internal static string BlobText084() { return TextEncoding.GetString(EncodedBytes, 38254, 2); }
		internal static string BlobText085() { return TextEncoding.GetString(EncodedBytes, 21894, 18); }
		internal static string BlobText086() { return TextEncoding.GetString(EncodedBytes, 15856, 8); }
		/// <summary>
		/// Shares its start with BlobText398, which reads two more bytes and ends at 16232, the
		/// first byte of BlobText062.
		/// </summary>
		internal static string BlobText087() { return TextEncoding.GetString(EncodedBytes, 16220, 10); }
		internal static string BlobText088() { return TextEncoding.GetString(EncodedBytes, 36014, 42); }
		internal static string BlobText089() { return TextEncoding.GetString(EncodedBytes, 35412, 6); }
		/// <summary>
		/// Same start as BlobText102, which reads 26 bytes from 19154 rather than 14, so this slice
		/// is the first 14 bytes of that one.
		/// </summary>
		internal static string BlobText090() { return TextEncoding.GetString(EncodedBytes, 19154, 14); }
		internal static string BlobText091() { return TextEncoding.GetString(EncodedBytes, 39602, 28); }
		internal static string BlobText092() { return TextEncoding.GetString(EncodedBytes, 22720, 26); }
		internal static string BlobText093() { return TextEncoding.GetString(EncodedBytes, 17584, 28); }
		internal static string BlobText094() { return TextEncoding.GetString(EncodedBytes, 27042, 32); }
		internal static string BlobText095() { return TextEncoding.GetString(EncodedBytes, 26512, 24); }
		internal static string BlobText096() { return TextEncoding.GetString(EncodedBytes, 26186, 18); }
		internal static string BlobText097() { return TextEncoding.GetString(EncodedBytes, 2638, 22); }
		internal static string BlobText098() { return TextEncoding.GetString(EncodedBytes, 1898, 48); }
		/// <summary>
		/// Starts a run of four touching slices: this one reads 22694 to 22719, BlobText092 reads
		/// 22720 to 22745, BlobText167 reads 22746 to 22789, and BlobText384 reads 22790 to 22801.
		/// </summary>
		internal static string BlobText099() { return TextEncoding.GetString(EncodedBytes, 22694, 26); }
		internal static string BlobText100() { return TextEncoding.GetString(EncodedBytes, 24294, 34); }
		internal static string BlobText101() { return TextEncoding.GetString(EncodedBytes, 7030, 22); }
		internal static string BlobText102() { return TextEncoding.GetString(EncodedBytes, 19154, 26); }
		internal static string BlobText103() { return TextEncoding.GetString(EncodedBytes, 2678, 12); }
		internal static string BlobText104() { return TextEncoding.GetString(EncodedBytes, 5126, 22); }
		/// <summary>
		/// Head of a consecutive run: this slice reads 27100 to 27113, then BlobText237 reads 27114
		/// to 27121 and BlobText353 reads 27122 to 27149.
		/// </summary>
		internal static string BlobText105() { return TextEncoding.GetString(EncodedBytes, 27100, 14); }
		internal static string BlobText106() { return TextEncoding.GetString(EncodedBytes, 28468, 30); }
		/// <summary>
		/// End of a chain that starts at 27950. BlobText409 reads 27950 to 27965, and BlobText408
		/// is its last ten bytes. BlobText327 reads 27966 to 28001, BlobText157 reads 28002 to
		/// 28023, and this slice reads 28024 to 28061.
		/// </summary>
		internal static string BlobText107() { return TextEncoding.GetString(EncodedBytes, 28024, 38); }
		internal static string BlobText108() { return TextEncoding.GetString(EncodedBytes, 31738, 18); }
		/// <summary>
		/// Starts a chain of adjacent slices: 10352 to 10373 here, then BlobText283 reads 10374 to
		/// 10417 and BlobText312 reads 10418 to 10439.
		/// </summary>
		internal static string BlobText109() { return TextEncoding.GetString(EncodedBytes, 10352, 22); }
		internal static string BlobText110() { return TextEncoding.GetString(EncodedBytes, 9798, 18); }
		/// <summary>
		/// Ends at 9546, where BlobText414 begins.
		/// </summary>
		internal static string BlobText111() { return TextEncoding.GetString(EncodedBytes, 9512, 34); }
		/// <summary>
		/// Reads 28352 to 28403 and touches a neighbour at each end: BlobText337 (28322 to 28351)
		/// before it and BlobText407 (28404 to 28419) after it.
		/// </summary>
		internal static string BlobText112() { return TextEncoding.GetString(EncodedBytes, 28352, 52); }
		internal static string BlobText113() { return TextEncoding.GetString(EncodedBytes, 7926, 14); }
		internal static string BlobText114() { return TextEncoding.GetString(EncodedBytes, 32508, 30); }
		internal static string BlobText115() { return TextEncoding.GetString(EncodedBytes, 27588, 26); }
		/// <summary>
		/// Starts at 33516, where BlobText187's 74-byte slice from 33442 stops.
		/// </summary>
		internal static string BlobText116() { return TextEncoding.GetString(EncodedBytes, 33516, 30); }
		internal static string BlobText117() { return TextEncoding.GetString(EncodedBytes, 32888, 26); }
		internal static string BlobText118() { return TextEncoding.GetString(EncodedBytes, 9936, 34); }
		internal static string BlobText119() { return TextEncoding.GetString(EncodedBytes, 33068, 38); }
		internal static string BlobText120() { return TextEncoding.GetString(EncodedBytes, 14894, 16); }
		internal static string BlobText121() { return TextEncoding.GetString(EncodedBytes, 23680, 26); }
		internal static string BlobText122() { return TextEncoding.GetString(EncodedBytes, 682, 34); }
		internal static string BlobText123() { return TextEncoding.GetString(EncodedBytes, 22436, 30); }
		internal static string BlobText124() { return TextEncoding.GetString(EncodedBytes, 39850, 26); }
		internal static string BlobText125() { return TextEncoding.GetString(EncodedBytes, 13110, 16); }
		internal static string BlobText126() { return TextEncoding.GetString(EncodedBytes, 12244, 20); }
		internal static string BlobText127() { return TextEncoding.GetString(EncodedBytes, 15650, 26); }
		/// <summary>
		/// Ends at 4326, the start of BlobText229.
		/// </summary>
		internal static string BlobText128() { return TextEncoding.GetString(EncodedBytes, 4316, 10); }
		internal static string BlobText129() { return TextEncoding.GetString(EncodedBytes, 4036, 26); }
		/// <summary>
		/// Starts at 17054, the end of BlobText145 (17020 + 34). With BlobText061 before that,
		/// indices 16980 through 17087 are read by three back-to-back slices.
		/// </summary>
		internal static string BlobText130() { return TextEncoding.GetString(EncodedBytes, 17054, 34); }
		internal static string BlobText131() { return TextEncoding.GetString(EncodedBytes, 16448, 46); }
		internal static string BlobText132() { return TextEncoding.GetString(EncodedBytes, 15690, 46); }
		internal static string BlobText133() { return TextEncoding.GetString(EncodedBytes, 14738, 40); }
		internal static string BlobText134() { return TextEncoding.GetString(EncodedBytes, 14000, 48); }
		internal static string BlobText135() { return TextEncoding.GetString(EncodedBytes, 13212, 22); }
		internal static string BlobText136() { return TextEncoding.GetString(EncodedBytes, 12508, 40); }
		internal static string BlobText137() { return TextEncoding.GetString(EncodedBytes, 31454, 30); }
		internal static string BlobText138() { return TextEncoding.GetString(EncodedBytes, 10912, 32); }
		internal static string BlobText139() { return TextEncoding.GetString(EncodedBytes, 10028, 36); }
		/// <summary>
		/// Last of three touching slices: BlobText416 reads 8730 to 8737, BlobText156 reads 8738 to
		/// 8759, and this one reads 8760 to 8803.
		/// </summary>
		internal static string BlobText140() { return TextEncoding.GetString(EncodedBytes, 8760, 44); }
		internal static string BlobText141() { return TextEncoding.GetString(EncodedBytes, 8474, 48); }
		/// <summary>
		/// Reads 6880 to 6929. BlobText277 uses the same start for only 28 bytes, so its slice is
		/// the first part of this one.
		/// </summary>
		internal static string BlobText142() { return TextEncoding.GetString(EncodedBytes, 6880, 50); }
		internal static string BlobText143() { return TextEncoding.GetString(EncodedBytes, 18044, 32); }
		internal static string BlobText144() { return TextEncoding.GetString(EncodedBytes, 17020, 26); }
		/// <summary>
		/// Extends BlobText144's slice by eight bytes from the same start of 17020, so the first 26
		/// bytes are shared.
		/// </summary>
		internal static string BlobText145() { return TextEncoding.GetString(EncodedBytes, 17020, 34); }
		internal static string BlobText146() { return TextEncoding.GetString(EncodedBytes, 34654, 34); }
		internal static string BlobText147() { return TextEncoding.GetString(EncodedBytes, 34276, 46); }
		internal static string BlobText148() { return TextEncoding.GetString(EncodedBytes, 14848, 46); }
		internal static string BlobText149() { return TextEncoding.GetString(EncodedBytes, 32700, 46); }
		internal static string BlobText150() { return TextEncoding.GetString(EncodedBytes, 32160, 46); }
		internal static string BlobText151() { return TextEncoding.GetString(EncodedBytes, 11884, 40); }
		internal static string BlobText152() { return TextEncoding.GetString(EncodedBytes, 11040, 40); }
		internal static string BlobText153() { return TextEncoding.GetString(EncodedBytes, 29908, 48); }
		internal static string BlobText154() { return TextEncoding.GetString(EncodedBytes, 9088, 48); }
		/// <summary>
		/// Ends at 3580, the same end as BlobText248's 94-byte slice from 3486, so these 16 bytes
		/// are the tail of that slice.
		/// </summary>
		internal static string BlobText155() { return TextEncoding.GetString(EncodedBytes, 3564, 16); }
		internal static string BlobText156() { return TextEncoding.GetString(EncodedBytes, 8738, 22); }
		internal static string BlobText157() { return TextEncoding.GetString(EncodedBytes, 28002, 22); }
		internal static string BlobText158() { return TextEncoding.GetString(EncodedBytes, 27688, 40); }
		/// <summary>
		/// Ends at 5818, the start of BlobText230.
		/// </summary>
		internal static string BlobText159() { return TextEncoding.GetString(EncodedBytes, 5778, 40); }
		internal static string BlobText160() { return TextEncoding.GetString(EncodedBytes, 26374, 30); }
		internal static string BlobText161() { return TextEncoding.GetString(EncodedBytes, 4150, 30); }
		internal static string BlobText162() { return TextEncoding.GetString(EncodedBytes, 25820, 32); }
		internal static string BlobText163() { return TextEncoding.GetString(EncodedBytes, 3336, 32); }
		internal static string BlobText164() { return TextEncoding.GetString(EncodedBytes, 24810, 20); }
		internal static string BlobText165() { return TextEncoding.GetString(EncodedBytes, 1462, 36); }
		internal static string BlobText166() { return TextEncoding.GetString(EncodedBytes, 23554, 36); }
		internal static string BlobText167() { return TextEncoding.GetString(EncodedBytes, 22746, 44); }
		internal static string BlobText168() { return TextEncoding.GetString(EncodedBytes, 22176, 44); }
		internal static string BlobText169() { return TextEncoding.GetString(EncodedBytes, 36324, 30); }
		internal static string BlobText170() { return TextEncoding.GetString(EncodedBytes, 36890, 38); }
		/// <summary>
		/// Covers 36324 to 36361, and BlobText169 reads the first 30 of these bytes from the same
		/// start.
		/// </summary>
		internal static string BlobText171() { return TextEncoding.GetString(EncodedBytes, 36324, 38); }
		internal static string BlobText172() { return TextEncoding.GetString(EncodedBytes, 19988, 26); }
		internal static string BlobText173() { return TextEncoding.GetString(EncodedBytes, 20934, 34); }
		/// <summary>
		/// Same start as BlobText172 with eight more bytes. Both begin at 19988, the end of
		/// BlobText266's 106-byte slice from 19882.
		/// </summary>
		internal static string BlobText174() { return TextEncoding.GetString(EncodedBytes, 19988, 34); }
		internal static string BlobText175() { return TextEncoding.GetString(EncodedBytes, 8870, 18); }
		internal static string BlobText176() { return TextEncoding.GetString(EncodedBytes, 37236, 28); }
		internal static string BlobText177() { return TextEncoding.GetString(EncodedBytes, 18694, 48); }
		internal static string BlobText178() { return TextEncoding.GetString(EncodedBytes, 17908, 48); }
		internal static string BlobText179() { return TextEncoding.GetString(EncodedBytes, 38134, 78); }
		internal static string BlobText180() { return TextEncoding.GetString(EncodedBytes, 574, 28); }
		internal static string BlobText181() { return TextEncoding.GetString(EncodedBytes, 7870, 10); }
		/// <summary>
		/// End of a four-part run: BlobText186 reads 1094 to 1119, BlobText355 reads 1120 to 1171,
		/// BlobText276 reads 1172 to 1247, and this slice reads 1248 to 1265. BlobText265 (1188 to
		/// 1199) lies inside BlobText276.
		/// </summary>
		internal static string BlobText182() { return TextEncoding.GetString(EncodedBytes, 1248, 18); }
		internal static string BlobText183() { return TextEncoding.GetString(EncodedBytes, 72, 24); }
		internal static string BlobText184() { return TextEncoding.GetString(EncodedBytes, 7148, 26); }
		internal static string BlobText185() { return TextEncoding.GetString(EncodedBytes, 6522, 40); }
		internal static string BlobText186() { return TextEncoding.GetString(EncodedBytes, 1094, 26); }
		internal static string BlobText187() { return TextEncoding.GetString(EncodedBytes, 33442, 74); }
		/// <summary>
		/// Reads 116 bytes, from 30040 to 30155, starting where BlobText210's slice (30028 to
		/// 30039) ends.
		/// </summary>
		internal static string BlobText188() { return TextEncoding.GetString(EncodedBytes, 30040, 116); }
		internal static string BlobText189() { return TextEncoding.GetString(EncodedBytes, 1298, 20); }
		internal static string BlobText190() { return TextEncoding.GetString(EncodedBytes, 8916, 138); }
		internal static string BlobText191() { return TextEncoding.GetString(EncodedBytes, 1974, 164); }
		internal static string BlobText192() { return TextEncoding.GetString(EncodedBytes, 1556, 174); }
		internal static string BlobText193() { return TextEncoding.GetString(EncodedBytes, 36468, 102); }
		/// <summary>
		/// Reads two bytes at 10230. BlobText386 reads four from the same index, so this is its
		/// first half.
		/// </summary>
		internal static string BlobText194() { return TextEncoding.GetString(EncodedBytes, 10230, 2); }
		internal static string BlobText195() { return TextEncoding.GetString(EncodedBytes, 15544, 64); }
		internal static string BlobText196() { return TextEncoding.GetString(EncodedBytes, 14310, 68); }
		internal static string BlobText197() { return TextEncoding.GetString(EncodedBytes, 12920, 110); }
		internal static string BlobText198() { return TextEncoding.GetString(EncodedBytes, 31394, 8); }
		/// <summary>
		/// Shares index 1356 with BlobText207, which reads eight bytes there instead of six.
		/// </summary>
		internal static string BlobText199() { return TextEncoding.GetString(EncodedBytes, 1356, 6); }
		internal static string BlobText200() { return TextEncoding.GetString(EncodedBytes, 13206, 6); }
		/// <summary>
		/// Begins at 12902, the end of BlobText281's slice (12840 + 62).
		/// </summary>
		internal static string BlobText201() { return TextEncoding.GetString(EncodedBytes, 12902, 14); }
		internal static string BlobText202() { return TextEncoding.GetString(EncodedBytes, 12408, 18); }
		internal static string BlobText203() { return TextEncoding.GetString(EncodedBytes, 30180, 12); }
		internal static string BlobText204() { return TextEncoding.GetString(EncodedBytes, 29970, 12); }
		internal static string BlobText205() { return TextEncoding.GetString(EncodedBytes, 15124, 92); }
		internal static string BlobText206() { return TextEncoding.GetString(EncodedBytes, 28202, 64); }
		internal static string BlobText207() { return TextEncoding.GetString(EncodedBytes, 1356, 8); }
		internal static string BlobText208() { return TextEncoding.GetString(EncodedBytes, 32456, 14); }
		internal static string BlobText209() { return TextEncoding.GetString(EncodedBytes, 14582, 18); }
		internal static string BlobText210() { return TextEncoding.GetString(EncodedBytes, 30028, 12); }
		/// <summary>
		/// Starts at index 10, the lowest start of any slice here.
		/// </summary>
		internal static string BlobText211() { return TextEncoding.GetString(EncodedBytes, 10, 2); }
		internal static string BlobText212() { return TextEncoding.GetString(EncodedBytes, 13630, 8); }
		internal static string BlobText213() { return TextEncoding.GetString(EncodedBytes, 888, 18); }
		internal static string BlobText214() { return TextEncoding.GetString(EncodedBytes, 3306, 12); }
		internal static string BlobText215() { return TextEncoding.GetString(EncodedBytes, 2696, 24); }
		/// <summary>
		/// Reads six bytes from 364, while BlobText330 reads 18 from the same index, through 381.
		/// </summary>
		internal static string BlobText216() { return TextEncoding.GetString(EncodedBytes, 364, 6); }
		internal static string BlobText217() { return TextEncoding.GetString(EncodedBytes, 37844, 38); }
		internal static string BlobText218() { return TextEncoding.GetString(EncodedBytes, 21546, 30); }
		internal static string BlobText219() { return TextEncoding.GetString(EncodedBytes, 20744, 30); }
		internal static string BlobText220() { return TextEncoding.GetString(EncodedBytes, 19678, 30); }
		internal static string BlobText221() { return TextEncoding.GetString(EncodedBytes, 10874, 10); }
		internal static string BlobText222() { return TextEncoding.GetString(EncodedBytes, 18770, 50); }
		internal static string BlobText223() { return TextEncoding.GetString(EncodedBytes, 34856, 42); }
		/// <summary>
		/// Starts at 21012, right after BlobText293's eight bytes at 21004 to 21011.
		/// </summary>
		internal static string BlobText224() { return TextEncoding.GetString(EncodedBytes, 21012, 38); }
		internal static string BlobText225() { return TextEncoding.GetString(EncodedBytes, 33852, 24); }
		internal static string BlobText226() { return TextEncoding.GetString(EncodedBytes, 22816, 16); }
		internal static string BlobText227() { return TextEncoding.GetString(EncodedBytes, 1750, 16); }
		internal static string BlobText228() { return TextEncoding.GetString(EncodedBytes, 27564, 24); }
		internal static string BlobText229() { return TextEncoding.GetString(EncodedBytes, 4326, 24); }
		internal static string BlobText230() { return TextEncoding.GetString(EncodedBytes, 5818, 40); }
		internal static string BlobText231() { return TextEncoding.GetString(EncodedBytes, 14432, 18); }
		internal static string BlobText232() { return TextEncoding.GetString(EncodedBytes, 38698, 18); }
		internal static string BlobText233() { return TextEncoding.GetString(EncodedBytes, 3104, 18); }
		internal static string BlobText234() { return TextEncoding.GetString(EncodedBytes, 4924, 16); }
		internal static string BlobText235() { return TextEncoding.GetString(EncodedBytes, 4494, 24); }
		/// <summary>
		/// Has the highest end of all slices, 40246 + 20 = 40266, so EncodedBytes must hold at
		/// least 40266 bytes for this call to read its full range.
		/// </summary>
		internal static string BlobText236() { return TextEncoding.GetString(EncodedBytes, 40246, 20); }
		internal static string BlobText237() { return TextEncoding.GetString(EncodedBytes, 27114, 8); }
		internal static string BlobText238() { return TextEncoding.GetString(EncodedBytes, 3698, 6); }
		/// <summary>
		/// Lies inside BlobText291's slice of 3402 to 3439, covering 3408 to 3423.
		/// </summary>
		internal static string BlobText239() { return TextEncoding.GetString(EncodedBytes, 3408, 16); }
		internal static string BlobText240() { return TextEncoding.GetString(EncodedBytes, 37358, 24); }
		internal static string BlobText241() { return TextEncoding.GetString(EncodedBytes, 14560, 22); }
		internal static string BlobText242() { return TextEncoding.GetString(EncodedBytes, 14164, 26); }
		internal static string BlobText243() { return TextEncoding.GetString(EncodedBytes, 23262, 18); }
		/// <summary>
		/// Middle of a three-part run: BlobText095 reads 26512 to 26535, this slice reads 26536 to
		/// 26585, and BlobText350 reads 26586 to 26595.
		/// </summary>
		internal static string BlobText244() { return TextEncoding.GetString(EncodedBytes, 26536, 50); }
		internal static string BlobText245() { return TextEncoding.GetString(EncodedBytes, 25408, 50); }
		internal static string BlobText246() { return TextEncoding.GetString(EncodedBytes, 24724, 48); }
		internal static string BlobText247() { return TextEncoding.GetString(EncodedBytes, 27858, 24); }
		internal static string BlobText248() { return TextEncoding.GetString(EncodedBytes, 3486, 94); }
		/// <summary>
		/// Ends at 3638 like BlobText305 (3606 + 32), so its 26 bytes from 3612 are the tail of
		/// that slice. BlobText284 (3606 to 3629) overlaps both.
		/// </summary>
		internal static string BlobText249() { return TextEncoding.GetString(EncodedBytes, 3612, 26); }
		internal static string BlobText250() { return TextEncoding.GetString(EncodedBytes, 18144, 40); }
		internal static string BlobText251() { return TextEncoding.GetString(EncodedBytes, 2200, 18); }
		internal static string BlobText252() { return TextEncoding.GetString(EncodedBytes, 13844, 16); }
		internal static string BlobText253() { return TextEncoding.GetString(EncodedBytes, 35922, 22); }
		/// <summary>
		/// Reads 20794 to 20885, the last of a chain: BlobText219 (20744 to 20773) and BlobText321
		/// (20774 to 20793) come directly before it.
		/// </summary>
		internal static string BlobText254() { return TextEncoding.GetString(EncodedBytes, 20794, 92); }
		/// <summary>
		/// Ends at 3076, as does BlobText347 (3042 + 34). BlobText343 reads only the first 16 of
		/// these 22 bytes, ending at 3070.
		/// </summary>
		internal static string BlobText255() { return TextEncoding.GetString(EncodedBytes, 3054, 22); }
		internal static string BlobText256() { return TextEncoding.GetString(EncodedBytes, 12636, 24); }
		internal static string BlobText257() { return TextEncoding.GetString(EncodedBytes, 12098, 12); }
		internal static string BlobText258() { return TextEncoding.GetString(EncodedBytes, 33620, 90); }
		internal static string BlobText259() { return TextEncoding.GetString(EncodedBytes, 32294, 38); }
		internal static string BlobText260() { return TextEncoding.GetString(EncodedBytes, 8648, 20); }
		internal static string BlobText261() { return TextEncoding.GetString(EncodedBytes, 38796, 26); }
		internal static string BlobText262() { return TextEncoding.GetString(EncodedBytes, 13832, 28); }
		internal static string BlobText263() { return TextEncoding.GetString(EncodedBytes, 7962, 12); }
		internal static string BlobText264() { return TextEncoding.GetString(EncodedBytes, 7712, 10); }
		internal static string BlobText265() { return TextEncoding.GetString(EncodedBytes, 1188, 12); }
		/// <summary>
		/// Reads 106 bytes, from 19882 to 19987, ending at 19988 where BlobText172 and BlobText174
		/// begin.
		/// </summary>
		internal static string BlobText266() { return TextEncoding.GetString(EncodedBytes, 19882, 106); }
		internal static string BlobText267() { return TextEncoding.GetString(EncodedBytes, 29720, 20); }
		internal static string BlobText268() { return TextEncoding.GetString(EncodedBytes, 7836, 34); }
		internal static string BlobText269() { return TextEncoding.GetString(EncodedBytes, 31354, 40); }
		/// <summary>
		/// Covers 7776 to 7869. BlobText268 (7836 to 7869) is its last 34 bytes, and BlobText181
		/// starts at 7870, right after both.
		/// </summary>
		internal static string BlobText270() { return TextEncoding.GetString(EncodedBytes, 7776, 94); }
		internal static string BlobText271() { return TextEncoding.GetString(EncodedBytes, 30400, 34); }
		internal static string BlobText272() { return TextEncoding.GetString(EncodedBytes, 15986, 46); }
		internal static string BlobText273() { return TextEncoding.GetString(EncodedBytes, 13288, 10); }
		internal static string BlobText274() { return TextEncoding.GetString(EncodedBytes, 12324, 28); }
		internal static string BlobText275() { return TextEncoding.GetString(EncodedBytes, 34130, 6); }
		internal static string BlobText276() { return TextEncoding.GetString(EncodedBytes, 1172, 76); }
		internal static string BlobText277() { return TextEncoding.GetString(EncodedBytes, 6880, 28); }
		internal static string BlobText278() { return TextEncoding.GetString(EncodedBytes, 38334, 22); }
		internal static string BlobText279() { return TextEncoding.GetString(EncodedBytes, 17162, 14); }
		internal static string BlobText280() { return TextEncoding.GetString(EncodedBytes, 28758, 18); }
		/// <summary>
		/// Longest of three slices from 12840: this one reads 62 bytes, BlobText288 reads 50 and
		/// BlobText306 reads 40. In bytes, the shorter two are prefixes of this range.
		/// </summary>
		internal static string BlobText281() { return TextEncoding.GetString(EncodedBytes, 12840, 62); }
		internal static string BlobText282() { return TextEncoding.GetString(EncodedBytes, 11340, 40); }
		internal static string BlobText283() { return TextEncoding.GetString(EncodedBytes, 10374, 44); }
		internal static string BlobText284() { return TextEncoding.GetString(EncodedBytes, 3606, 24); }
		/// <summary>
		/// Middle of a chain: BlobText415 reads 8830 to 8835, this slice reads 8836 to 8869, and
		/// BlobText175 reads 8870 to 8887.
		/// </summary>
		internal static string BlobText285() { return TextEncoding.GetString(EncodedBytes, 8836, 34); }
		internal static string BlobText286() { return TextEncoding.GetString(EncodedBytes, 8068, 36); }
		internal static string BlobText287() { return TextEncoding.GetString(EncodedBytes, 24772, 38); }
		internal static string BlobText288() { return TextEncoding.GetString(EncodedBytes, 12840, 50); }
		internal static string BlobText289() { return TextEncoding.GetString(EncodedBytes, 14618, 44); }
		/// <summary>
		/// Begins a chain: this slice reads 22356 to 22387, then BlobText363 reads 22388 to 22435
		/// and BlobText123 reads 22436 to 22465.
		/// </summary>
		internal static string BlobText290() { return TextEncoding.GetString(EncodedBytes, 22356, 32); }
		internal static string BlobText291() { return TextEncoding.GetString(EncodedBytes, 3402, 38); }
		internal static string BlobText292() { return TextEncoding.GetString(EncodedBytes, 21290, 14); }
		internal static string BlobText293() { return TextEncoding.GetString(EncodedBytes, 21004, 8); }
		/// <summary>
		/// Starts at 1766, right after BlobText227's slice of 1750 to 1765.
		/// </summary>
		internal static string BlobText294() { return TextEncoding.GetString(EncodedBytes, 1766, 20); }
		internal static string BlobText295() { return TextEncoding.GetString(EncodedBytes, 20338, 16); }
		internal static string BlobText296() { return TextEncoding.GetString(EncodedBytes, 966, 16); }
		internal static string BlobText297() { return TextEncoding.GetString(EncodedBytes, 19494, 22); }
		internal static string BlobText298() { return TextEncoding.GetString(EncodedBytes, 182, 22); }
		internal static string BlobText299() { return TextEncoding.GetString(EncodedBytes, 18542, 20); }
		internal static string BlobText300() { return TextEncoding.GetString(EncodedBytes, 25734, 50); }
		internal static string BlobText301() { return TextEncoding.GetString(EncodedBytes, 17458, 38); }
		internal static string BlobText302() { return TextEncoding.GetString(EncodedBytes, 38272, 36); }
		internal static string BlobText303() { return TextEncoding.GetString(EncodedBytes, 16100, 30); }
		internal static string BlobText304() { return TextEncoding.GetString(EncodedBytes, 37066, 24); }
		internal static string BlobText305() { return TextEncoding.GetString(EncodedBytes, 3606, 32); }
		internal static string BlobText306() { return TextEncoding.GetString(EncodedBytes, 12840, 40); }
		internal static string BlobText307() { return TextEncoding.GetString(EncodedBytes, 13516, 32); }
		internal static string BlobText308() { return TextEncoding.GetString(EncodedBytes, 35044, 14); }
		internal static string BlobText309() { return TextEncoding.GetString(EncodedBytes, 34906, 18); }
		/// <summary>
		/// Covers 11822 to 11861, which contains BlobText419's ten bytes at 11840 to 11849.
		/// </summary>
		internal static string BlobText310() { return TextEncoding.GetString(EncodedBytes, 11822, 40); }
		internal static string BlobText311() { return TextEncoding.GetString(EncodedBytes, 39828, 22); }
		internal static string BlobText312() { return TextEncoding.GetString(EncodedBytes, 10418, 22); }
		/// <summary>
		/// Ends at 9888, the start of BlobText399.
		/// </summary>
		internal static string BlobText313() { return TextEncoding.GetString(EncodedBytes, 9864, 24); }
		/// <summary>
		/// Ends at 17322, where BlobText356 begins. Bytes 17290 through 17425 are read in turn by
		/// this slice, BlobText356 and BlobText044.
		/// </summary>
		internal static string BlobText314() { return TextEncoding.GetString(EncodedBytes, 17290, 32); }
		internal static string BlobText315() { return TextEncoding.GetString(EncodedBytes, 16754, 26); }
		internal static string BlobText316() { return TextEncoding.GetString(EncodedBytes, 8104, 22); }
		internal static string BlobText317() { return TextEncoding.GetString(EncodedBytes, 31756, 24); }
		internal static string BlobText318() { return TextEncoding.GetString(EncodedBytes, 7324, 38); }
		internal static string BlobText319() { return TextEncoding.GetString(EncodedBytes, 30502, 22); }
		internal static string BlobText320() { return TextEncoding.GetString(EncodedBytes, 14048, 20); }
		internal static string BlobText321() { return TextEncoding.GetString(EncodedBytes, 20774, 20); }
		internal static string BlobText322() { return TextEncoding.GetString(EncodedBytes, 29426, 30); }
		internal static string BlobText323() { return TextEncoding.GetString(EncodedBytes, 2614, 16); }
		internal static string BlobText324() { return TextEncoding.GetString(EncodedBytes, 1478, 12); }
		internal static string BlobText325() { return TextEncoding.GetString(EncodedBytes, 28606, 18); }
		internal static string BlobText326() { return TextEncoding.GetString(EncodedBytes, 3232, 18); }
		internal static string BlobText327() { return TextEncoding.GetString(EncodedBytes, 27966, 36); }
		internal static string BlobText328() { return TextEncoding.GetString(EncodedBytes, 10004, 24); }
		/// <summary>
		/// Reads 882 to 905. BlobText213 (888 to 905) ends at the same index and lies inside it.
		/// </summary>
		internal static string BlobText329() { return TextEncoding.GetString(EncodedBytes, 882, 24); }
		internal static string BlobText330() { return TextEncoding.GetString(EncodedBytes, 364, 18); }
		internal static string BlobText331() { return TextEncoding.GetString(EncodedBytes, 25222, 18); }
		internal static string BlobText332() { return TextEncoding.GetString(EncodedBytes, 30858, 16); }
		internal static string BlobText333() { return TextEncoding.GetString(EncodedBytes, 30434, 26); }
		internal static string BlobText334() { return TextEncoding.GetString(EncodedBytes, 24248, 14); }
		internal static string BlobText335() { return TextEncoding.GetString(EncodedBytes, 37976, 28); }
		/// <summary>
		/// Same start as BlobText335, 37976, but reads 46 bytes against 28, so it covers that slice
		/// and 18 bytes more.
		/// </summary>
		internal static string BlobText336() { return TextEncoding.GetString(EncodedBytes, 37976, 46); }
		internal static string BlobText337() { return TextEncoding.GetString(EncodedBytes, 28322, 30); }
		internal static string BlobText338() { return TextEncoding.GetString(EncodedBytes, 10690, 24); }
		internal static string BlobText339() { return TextEncoding.GetString(EncodedBytes, 36404, 30); }
		internal static string BlobText340() { return TextEncoding.GetString(EncodedBytes, 23150, 36); }
		internal static string BlobText341() { return TextEncoding.GetString(EncodedBytes, 34712, 24); }
		internal static string BlobText342() { return TextEncoding.GetString(EncodedBytes, 34436, 30); }
		internal static string BlobText343() { return TextEncoding.GetString(EncodedBytes, 3054, 16); }
		internal static string BlobText344() { return TextEncoding.GetString(EncodedBytes, 12644, 10); }
		internal static string BlobText345() { return TextEncoding.GetString(EncodedBytes, 27184, 28); }
		internal static string BlobText346() { return TextEncoding.GetString(EncodedBytes, 18354, 38); }
		internal static string BlobText347() { return TextEncoding.GetString(EncodedBytes, 3042, 34); }
		/// <summary>
		/// Begins at 22074, where BlobText382 (22058 to 22073) ends. BlobText080 is the first eight
		/// bytes of BlobText382.
		/// </summary>
		internal static string BlobText348() { return TextEncoding.GetString(EncodedBytes, 22074, 36); }
		internal static string BlobText349() { return TextEncoding.GetString(EncodedBytes, 36258, 36); }
		internal static string BlobText350() { return TextEncoding.GetString(EncodedBytes, 26586, 10); }
		/// <summary>
		/// The longest slice here at 288 bytes, covering 5962 to 6249. BlobText395's two bytes at
		/// 6030 lie inside it.
		/// </summary>
		internal static string BlobText351() { return TextEncoding.GetString(EncodedBytes, 5962, 288); }
		/// <summary>
		/// Reads 166 bytes, from 26626 to 26791, and ends at 26792 where BlobText037 begins.
		/// </summary>
		internal static string BlobText352() { return TextEncoding.GetString(EncodedBytes, 26626, 166); }
		internal static string BlobText353() { return TextEncoding.GetString(EncodedBytes, 27122, 28); }
		/// <summary>
		/// Ends at 7052 like BlobText101 (7030 + 22), so that slice is the last 22 of these 28
		/// bytes.
		/// </summary>
		internal static string BlobText354() { return TextEncoding.GetString(EncodedBytes, 7024, 28); }
		internal static string BlobText355() { return TextEncoding.GetString(EncodedBytes, 1120, 52); }
		internal static string BlobText356() { return TextEncoding.GetString(EncodedBytes, 17322, 54); }
		internal static string BlobText357() { return TextEncoding.GetString(EncodedBytes, 17978, 42); }
		internal static string BlobText358() { return TextEncoding.GetString(EncodedBytes, 34924, 36); }
		internal static string BlobText359() { return TextEncoding.GetString(EncodedBytes, 19296, 34); }
		internal static string BlobText360() { return TextEncoding.GetString(EncodedBytes, 20448, 48); }
		internal static string BlobText361() { return TextEncoding.GetString(EncodedBytes, 21148, 34); }
		/// <summary>
		/// Reads 14450 to 14481, and BlobText403 is its first 14 bytes. BlobText231 ends where this
		/// slice starts, and BlobText389 starts where it ends, at 14482.
		/// </summary>
		internal static string BlobText362() { return TextEncoding.GetString(EncodedBytes, 14450, 32); }
		internal static string BlobText363() { return TextEncoding.GetString(EncodedBytes, 22388, 48); }
		internal static string BlobText364() { return TextEncoding.GetString(EncodedBytes, 23028, 32); }
		internal static string BlobText365() { return TextEncoding.GetString(EncodedBytes, 23740, 36); }
		internal static string BlobText366() { return TextEncoding.GetString(EncodedBytes, 24138, 24); }
		internal static string BlobText367() { return TextEncoding.GetString(EncodedBytes, 11528, 22); }
		/// <summary>
		/// Ends at 12324, the start of BlobText274.
		/// </summary>
		internal static string BlobText368() { return TextEncoding.GetString(EncodedBytes, 12290, 34); }
		/// <summary>
		/// Begins at 13298, the end of BlobText273 (13288 + 10).
		/// </summary>
		internal static string BlobText369() { return TextEncoding.GetString(EncodedBytes, 13298, 34); }
		internal static string BlobText370() { return TextEncoding.GetString(EncodedBytes, 26136, 34); }
		/// <summary>
		/// Ends at 21546, where BlobText218 begins.
		/// </summary>
		internal static string BlobText371() { return TextEncoding.GetString(EncodedBytes, 21512, 34); }
		internal static string BlobText372() { return TextEncoding.GetString(EncodedBytes, 4638, 50); }
		internal static string BlobText373() { return TextEncoding.GetString(EncodedBytes, 28662, 34); }
		internal static string BlobText374() { return TextEncoding.GetString(EncodedBytes, 29046, 28); }
		internal static string BlobText375() { return TextEncoding.GetString(EncodedBytes, 16576, 14); }
		internal static string BlobText376() { return TextEncoding.GetString(EncodedBytes, 3440, 18); }
		internal static string BlobText377() { return TextEncoding.GetString(EncodedBytes, 29636, 26); }
		internal static string BlobText378() { return TextEncoding.GetString(EncodedBytes, 35584, 22); }
		internal static string BlobText379() { return TextEncoding.GetString(EncodedBytes, 31642, 32); }
		internal static string BlobText380() { return TextEncoding.GetString(EncodedBytes, 1492, 6); }
		internal static string BlobText381() { return TextEncoding.GetString(EncodedBytes, 34974, 8); }
		internal static string BlobText382() { return TextEncoding.GetString(EncodedBytes, 22058, 16); }
		/// <summary>
		/// Starts at 954, where BlobText417 (938 to 953) ends. BlobText404 is the first eight bytes
		/// of BlobText417.
		/// </summary>
		internal static string BlobText383() { return TextEncoding.GetString(EncodedBytes, 954, 10); }
		internal static string BlobText384() { return TextEncoding.GetString(EncodedBytes, 22790, 12); }
		internal static string BlobText385() { return TextEncoding.GetString(EncodedBytes, 2234, 12); }
		internal static string BlobText386() { return TextEncoding.GetString(EncodedBytes, 10230, 4); }
		internal static string BlobText387() { return TextEncoding.GetString(EncodedBytes, 1000, 2); }
		internal static string BlobText388() { return TextEncoding.GetString(EncodedBytes, 24492, 6); }
		internal static string BlobText389() { return TextEncoding.GetString(EncodedBytes, 14482, 10); }
		/// <summary>
		/// Starts right after BlobText196's 68-byte slice of 14310 to 14377.
		/// </summary>
		internal static string BlobText390() { return TextEncoding.GetString(EncodedBytes, 14378, 12); }
		internal static string BlobText391() { return TextEncoding.GetString(EncodedBytes, 18248, 20); }
		/// <summary>
		/// Follows BlobText212's eight bytes (13630 to 13637) with no gap.
		/// </summary>
		internal static string BlobText392() { return TextEncoding.GetString(EncodedBytes, 13638, 20); }
		internal static string BlobText393() { return TextEncoding.GetString(EncodedBytes, 6686, 14); }
		internal static string BlobText394() { return TextEncoding.GetString(EncodedBytes, 15456, 14); }
		internal static string BlobText395() { return TextEncoding.GetString(EncodedBytes, 6030, 2); }
		internal static string BlobText396() { return TextEncoding.GetString(EncodedBytes, 15856, 10); }
		internal static string BlobText397() { return TextEncoding.GetString(EncodedBytes, 16576, 16); }
		internal static string BlobText398() { return TextEncoding.GetString(EncodedBytes, 16220, 12); }
		internal static string BlobText399() { return TextEncoding.GetString(EncodedBytes, 9888, 16); }
		internal static string BlobText400() { return TextEncoding.GetString(EncodedBytes, 15848, 18); }
		internal static string BlobText401() { return TextEncoding.GetString(EncodedBytes, 15450, 20); }
		internal static string BlobText402() { return TextEncoding.GetString(EncodedBytes, 15850, 16); }
		internal static string BlobText403() { return TextEncoding.GetString(EncodedBytes, 14450, 14); }
		internal static string BlobText404() { return TextEncoding.GetString(EncodedBytes, 938, 8); }
		internal static string BlobText405() { return TextEncoding.GetString(EncodedBytes, 11584, 12); }
		/// <summary>
		/// Shares its end of 2246 with BlobText385, whose 12 bytes from 2234 are the tail of this
		/// slice.
		/// </summary>
		internal static string BlobText406() { return TextEncoding.GetString(EncodedBytes, 2220, 26); }
		internal static string BlobText407() { return TextEncoding.GetString(EncodedBytes, 28404, 16); }
		internal static string BlobText408() { return TextEncoding.GetString(EncodedBytes, 27956, 10); }
		/// <summary>
		/// Reads 27950 to 27965. BlobText408 (27956 to 27965) is its last ten bytes, and
		/// BlobText327 starts at 27966.
		/// </summary>
		internal static string BlobText409() { return TextEncoding.GetString(EncodedBytes, 27950, 16); }
		internal static string BlobText410() { return TextEncoding.GetString(EncodedBytes, 2974, 12); }
		internal static string BlobText411() { return TextEncoding.GetString(EncodedBytes, 17956, 22); }
		/// <summary>
		/// Starts at 17612, right after BlobText093 (17584 to 17611).
		/// </summary>
		internal static string BlobText412() { return TextEncoding.GetString(EncodedBytes, 17612, 20); }
		internal static string BlobText413() { return TextEncoding.GetString(EncodedBytes, 29484, 6); }
		internal static string BlobText414() { return TextEncoding.GetString(EncodedBytes, 9546, 12); }
		internal static string BlobText415() { return TextEncoding.GetString(EncodedBytes, 8830, 6); }
		internal static string BlobText416() { return TextEncoding.GetString(EncodedBytes, 8730, 8); }
		internal static string BlobText417() { return TextEncoding.GetString(EncodedBytes, 938, 16); }
		internal static string BlobText418() { return TextEncoding.GetString(EncodedBytes, 3204, 14); }
		internal static string BlobText419() { return TextEncoding.GetString(EncodedBytes, 11840, 10); }
		internal static string BlobText420() { return TextEncoding.GetString(EncodedBytes, 2604, 6); }
		/// <summary>
		/// Reads ten bytes from 23978, a range that no other slice in this list touches.
		/// </summary>
		internal static string BlobText421() { return TextEncoding.GetString(EncodedBytes, 23978, 10); }
	}
}
