namespace Text
{
    [global::System.Runtime.InteropServices.StructLayout(global::System.Runtime.InteropServices.LayoutKind.Auto, CharSet=global::System.Runtime.InteropServices.CharSet.Auto)]
    internal class StringTable
    {
        internal static byte[] EncodedBytes; internal static string[] CachedStrings = new string[38];

        private static string Decode(int index, int offset, int length)
        {
            string text = System.Text.Encoding.UTF8.GetString(EncodedBytes, offset, length);
            CachedStrings[index] = text; return text;
        }
        public static string GetString0() { return CachedStrings[0] ?? Decode(0, 0, 25); }
        public static string GetString1() { return CachedStrings[1] ?? Decode(1, 25, 7); }
        public static string GetString2() { return CachedStrings[2] ?? Decode(2, 32, 58); }
        public static string GetString3() { return CachedStrings[3] ?? Decode(3, 90, 34); }
        public static string GetString4() { return CachedStrings[4] ?? Decode(4, 124, 30); }
        public static string GetString5() { return CachedStrings[5] ?? Decode(5, 154, 51); }
        public static string GetString6() { return CachedStrings[6] ?? Decode(6, 205, 0); }
        public static string GetString7() { return CachedStrings[7] ?? Decode(7, 205, 60); }
        public static string GetString8() { return CachedStrings[8] ?? Decode(8, 265, 71); }
        public static string GetString9() { return CachedStrings[9] ?? Decode(9, 336, 76); }
        public static string GetString10() { return CachedStrings[10] ?? Decode(10, 412, 7); }
        public static string GetString11() { return CachedStrings[11] ?? Decode(11, 419, 10); }
        public static string GetString12() { return CachedStrings[12] ?? Decode(12, 429, 10); }
        public static string GetString13() { return CachedStrings[13] ?? Decode(13, 439, 10); }
        public static string GetString14() { return CachedStrings[14] ?? Decode(14, 449, 19); }
        public static string GetString15() { return CachedStrings[15] ?? Decode(15, 468, 20); }
        public static string GetString16() { return CachedStrings[16] ?? Decode(16, 488, 9); }
        public static string GetString17() { return CachedStrings[17] ?? Decode(17, 497, 19); }
        public static string GetString18() { return CachedStrings[18] ?? Decode(18, 516, 12); }
        public static string GetString19() { return CachedStrings[19] ?? Decode(19, 528, 15); }
        public static string GetString20() { return CachedStrings[20] ?? Decode(20, 543, 55); }
        public static string GetString21() { return CachedStrings[21] ?? Decode(21, 598, 83); }
        public static string GetString22() { return CachedStrings[22] ?? Decode(22, 681, 17); }
        public static string GetString23() { return CachedStrings[23] ?? Decode(23, 698, 18); }
        public static string GetString24() { return CachedStrings[24] ?? Decode(24, 716, 21); }
        public static string GetString25() { return CachedStrings[25] ?? Decode(25, 737, 7); }
        public static string GetString26() { return CachedStrings[26] ?? Decode(26, 744, 132); }
        public static string GetString27() { return CachedStrings[27] ?? Decode(27, 876, 23); }
        public static string GetString28() { return CachedStrings[28] ?? Decode(28, 899, 29); }
        public static string GetString29() { return CachedStrings[29] ?? Decode(29, 928, 40); }
        public static string GetString30() { return CachedStrings[30] ?? Decode(30, 968, 62); }
        public static string GetString31() { return CachedStrings[31] ?? Decode(31, 1030, 4); }
        public static string GetString32() { return CachedStrings[32] ?? Decode(32, 1034, 33); }
        public static string GetString33() { return CachedStrings[33] ?? Decode(33, 1067, 8); }
        public static string GetString34() { return CachedStrings[34] ?? Decode(34, 1075, 64); }
        public static string GetString35() { return CachedStrings[35] ?? Decode(35, 1139, 10); }
        public static string GetString36() { return CachedStrings[36] ?? Decode(36, 1149, 57); }
        public static string GetString37() { return CachedStrings[37] ?? Decode(37, 1206, 3); }

        static StringTable()
        {
            EncodedBytes = new byte[] {235,254,251,137,235,206,223,217,199,209,
206,129,245,211,197,203,222,218,202,221,158,235,213,208,215,195,194,222,209,
197,213,216,206,228,255,231,226,224,237,233,231,241,160,242,227,243,240,236,
244,252,235,185,253,254,242,243,253,231,176,243,243,183,247,253,139,133,143,
140,138,207,155,133,139,143,133,193,143,147,196,140,137,219,138,140,144,145,
149,147,149,221,164,153,147,215,144,154,189,165,164,166,175,171,169,191,226,
170,179,225,167,171,182,160,187,191,161,249,172,170,178,179,187,189,183,255,
190,163,160,165,89,17,7,6,74,70,75,68,86,66,76,66,73,82,86,76,95,73,22,90,81,
82,18,92,71,28,88,69,66,71,71,15,37,36,108,96,124,106,111,121,44,103,105,102,
111,115,101,105,121,116,109,107,119,122,110,51,113,124,125,63,119,98,59,81,
5,28,6,5,1,14,8,8,16,34,16,8,73,83,84,84,90,46,22,24,11,11,20,18,0,26,10,20,
18,89,84,33,34,46,104,60,61,42,62,35,35,46,37,97,41,53,100,53,59,40,43,46,49,
45,56,125,63,58,55,57,34,119,54,48,138,194,198,223,207,195,197,201,140,151,
144,146,134,225,203,215,216,210,220,221,219,209,146,157,230,219,217,194,150,
218,213,214,226,226,230,236,174,230,255,173,224,230,233,239,225,167,230,233,
245,248,243,252,250,191,250,239,253,254,176,240,245,244,241,230,153,130,134,
142,206,155,132,136,194,144,133,147,144,130,150,203,206,203,204,217,176,144,
136,221,180,156,133,159,146,217,212,161,162,174,232,190,171,173,191,164,182,
166,224,172,175,160,172,177,250,185,189,249,186,176,171,179,252,243,128,189,
179,182,167,176,10,72,64,76,77,68,12,68,68,3,89,78,83,7,71,68,84,27,89,90,93,
90,79,78,18,72,0,76,77,7,73,21,113,58,117,78,107,123,95,120,114,115,111,115,
114,64,97,113,76,126,106,106,119,112,114,48,63,62,61,60,59,58,57,56,71,18,17,
16,23,66,33,32,79,7,4,65,46,47,94,8,23,65,11,10,58,16,11,19,30,28,17,21,86,
18,6,7,37,57,104,47,33,61,118,109,15,38,51,50,39,32,33,127,122,30,32,58,59,
47,40,52,61,61,112,53,51,35,53,60,198,216,146,137,213,159,209,131,206,204,
199,210,136,211,220,209,251,223,220,244,215,211,208,212,193,214,211,222,216,
211,199,225,226,238,168,253,239,253,235,232,246,163,230,232,234,226,164,241,
245,187,252,246,233,241,240,242,243,247,176,229,249,183,252,244,153,203,134,
134,154,207,142,136,135,141,192,146,150,130,135,140,156,146,157,157,208,223,
168,149,151,211,159,147,156,146,151,129,234,162,187,233,173,186,190,191,167,
173,180,173,191,231,166,176,169,162,248,189,177,168,178,177,189,178,180,184,
184,176,244,165,70,78,73,90,75,15,91,76,75,87,0,84,72,83,77,73,26,93,81,87,
87,76,84,88,86,19,81,95,82,23,64,71,115,43,105,110,111,102,98,35,34,69,105,
109,99,39,101,102,121,126,107,106,62,122,110,111,125,97,86,120,122,114,52,
116,9,8,13,26,29,79,9,31,16,12,18,79,51,9,5,7,22,30,88,13,17,95,9,13,22,18,4,
20,86,25,17,2,57,48,120,52,96,34,60,126,22,43,37,97,54,53,43,34,40,58,53,121,
50,54,47,41,114,48,49,63,56,56,32,117,200,206,136,219,203,201,222,200,209,
203,197,197,134,213,205,194,210,207,152,215,209,200,146,157,226,223,213,208,
197,210,148,194,235,226,252,169,232,224,254,173,246,235,229,161,226,232,243,
235,246,244,249,253,251,237,188,233,253,179,246,248,248,254,231,253,202,156,
128,136,154,207,133,153,194,138,147,193,133,146,150,151,159,149,140,149,135,
223,152,146,155,157,151,221,214,131,156,144,164,235,188,187,183,239,173,170,
163,170,174,239,150,181,171,162,168,186,181,249,146,182,175,169,242,150,162,
163,185,165,238,245,81,27,85,111,79,70,64,72,70,3,84,78,6,67,75,82,84,87,87,
88,90,31,27,70,2,78,23,11,22,76,5,72,94,99,109,123,107,47,109,127,103,35,110,
110,38,102,113,97,115,116,56,106,123,120,113,120,124,103,99,49,98,120,52,113,
5,28,6,5,1,14,8,67,45,13,5,65,9,21,68,8,21,9,29,89,31,10,24,20,29,83,3,20,17,
26,17,27,62,56,104,45,33,42,63,109,44,44,52,97,46,38,50,32,122,58,120,47,63,
51,53,57,114,53,57,61,51,57,53,56,207,139,219,204,218,129,130,217,207,211,
159,200,194,154,223,149,199,157,205,202,219,205,210,220,223,214,141,202,135,
202,146,197,235,248,251,254,225,253,232,176,249,177,253,209,244,232,227,247,
251,246,235,166,247,251,161,230,162,238,182,228,229,242,230,251,139,134,141,
212,149,222,145,203,146,130,147,146,145,136,150,129,199,128,202,132,216,137,
153,143,129,154,159,159,203,140,199,136,236,164,187,244,181,251,177,235,178,
177,175,166,180,166,169,248,161,238,165,158,187,171,140,175,189,180,162,176,
187,150,132,156,10,89,77,88,91,74,95,89,81,3,82,68,87,82,77,87,95,27,90,86,
74,87,28,92,18,94,85,69,94,88,80,21,107,101,108,41,99,106,120,101,109,103,32,
113,103,117,101,104,127,111,125,107,109,49,84,112,127};
            for (int i = 0; i < EncodedBytes.Length; i++) EncodedBytes[i] = (byte)(EncodedBytes[i] ^ i ^ 0xAA);
        }
    }
}
