' Fills module-level tables of language packs and tracks which languages are installed, then
' provides smaller system helpers. Get_Language_Codes must run before anything reads
' Language_codes, Number_of_Language_Codes or Number_of_LIPPacks, because it is the only code here
' that writes them. The add and remove routines share the Language_installed array and its
' Number_of_Language_installed counter; both arrays are used from index 1 and the counter marks
' the last filled slot. The remaining routines scan package arrays for pending or version state,
' read a system file's product version from the live system or a disc image, test for
' administrator rights, and write an embedded executable to disk.
Imports System.Security.Principal
Imports Microsoft.Win32

Partial Module MainProgram

    ''' <summary>
    ''' Builds the fixed language table one slot at a time and records two counts:
    ''' Number_of_LIPPacks for the first block and Number_of_Language_Codes for the whole table.
    ''' Running it twice rewrites the same slots with the same values, so repeated calls are
    ''' harmless to the table. Language_codes must hold index 92, the last one written, or the final
    ''' assignments throw IndexOutOfRangeException.
    ''' </summary>
    Sub Get_Language_Codes()
        ' n is raised before each block writes, so the first entry lands at index 1 and index 0 is
        ' never touched; every other loop here also starts at 1.
        Dim n As Integer = 0
        n += 1
        ' Each block fills five fields of one slot: ShortL is the short pack code, LongL the
        ' culture tag, the two flags the architectures, and LongName the display text.
        Language_codes(n).ShortL = "bsb"
        Language_codes(n).LongL = "bs-LATN-BA"
        ' Every entry in the table sets is_x86 to True, so only is_x64 tells entries apart by
        ' architecture.
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Bosnian (Latin)"

        n += 1
        Language_codes(n).ShortL = "aze"
        Language_codes(n).LongL = "az-LATN-AZ"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Azerbaijani"

        n += 1
        Language_codes(n).ShortL = "bsc"
        Language_codes(n).LongL = "bs-CYRL-BA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Bosnian (Cyrillic)"

        n += 1
        Language_codes(n).ShortL = "euq"
        Language_codes(n).LongL = "eu-ES"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Basque"

        n += 1
        Language_codes(n).ShortL = "cat"
        Language_codes(n).LongL = "ca-ES"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Catalan"

        n += 1
        Language_codes(n).ShortL = "glc"
        Language_codes(n).LongL = "gl-ES"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Galician"

        n += 1
        Language_codes(n).ShortL = "uzb"
        Language_codes(n).LongL = "uz-LATN-UZ"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Uzbek"

        n += 1
        Language_codes(n).ShortL = "ttt"
        Language_codes(n).LongL = "tt-RU"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Tatar"

        n += 1
        Language_codes(n).ShortL = "srb"
        Language_codes(n).LongL = "sr-CYRL-CS"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Serbian (Cyrillic)"

        n += 1
        Language_codes(n).ShortL = "kyr"
        Language_codes(n).LongL = "ky-KG"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Kyrgyz"

        n += 1
        Language_codes(n).ShortL = "lbx"
        Language_codes(n).LongL = "lb-LU"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Luxembourgish"

        n += 1
        Language_codes(n).ShortL = "qup"
        Language_codes(n).LongL = "quz-PE"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Quechua"

        n += 1
        Language_codes(n).ShortL = "kkz"
        Language_codes(n).LongL = "kk-KZ"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Kazakh"

        n += 1
        Language_codes(n).ShortL = "non"
        Language_codes(n).LongL = "nn-NO"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Norwegian (Nynorsk)"

        ' The LIP count is the number 14, not n. It matches only because exactly 14 entries come
        ' before this line, so adding or removing an entry above it means changing the number too.
        Number_of_LIPPacks = 14

        ' From here to the end the entries run in alphabetical order of ShortL, starting at index
        ' 15 because the first fourteen come before this block.
        n += 1
        Language_codes(n).ShortL = "afk"
        Language_codes(n).LongL = "af-ZA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Afrikaans"

        n += 1
        Language_codes(n).ShortL = "amh"
        Language_codes(n).LongL = "am-ET"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Amharic"

        n += 1
        Language_codes(n).ShortL = "ara"
        Language_codes(n).LongL = "ar-SA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Arabic"

        n += 1
        Language_codes(n).ShortL = "asm"
        Language_codes(n).LongL = "as-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Assamese"

        n += 1
        Language_codes(n).ShortL = "bdg"
        Language_codes(n).LongL = "bn-BD"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Bengali (Bangladesh) - Bangla"

        n += 1
        Language_codes(n).ShortL = "bgr"
        Language_codes(n).LongL = "bg-BG"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Bulgarian"

        n += 1
        Language_codes(n).ShortL = "bng"
        Language_codes(n).LongL = "bn-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Bengali(India)"

        n += 1
        Language_codes(n).ShortL = "chs"
        Language_codes(n).LongL = "zh-CN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Chinese (Simplified)"

        n += 1
        Language_codes(n).ShortL = "cht"
        Language_codes(n).LongL = "zh-TW"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Chinese (Traditional)"

        n += 1
        Language_codes(n).ShortL = "csy"
        Language_codes(n).LongL = "cs-CZ"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Czech"

        n += 1
        Language_codes(n).ShortL = "cym"
        Language_codes(n).LongL = "cy-GB"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Welsh"

        n += 1
        Language_codes(n).ShortL = "dan"
        Language_codes(n).LongL = "da-DK"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Danish"

        n += 1
        Language_codes(n).ShortL = "deu"
        Language_codes(n).LongL = "de-DE"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "German"

        n += 1
        Language_codes(n).ShortL = "ell"
        Language_codes(n).LongL = "el-GR"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Greek"

        n += 1
        Language_codes(n).ShortL = "esn"
        Language_codes(n).LongL = "es-ES"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Spanish (Spain)"

        n += 1
        Language_codes(n).ShortL = "eti"
        Language_codes(n).LongL = "et-EE"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Estonian"

        n += 1
        Language_codes(n).ShortL = "far"
        Language_codes(n).LongL = "fa-IR"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Persian"

        n += 1
        Language_codes(n).ShortL = "fin"
        Language_codes(n).LongL = "fi-FI"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Finnish"

        n += 1
        Language_codes(n).ShortL = "fpo"
        Language_codes(n).LongL = "fil-PH"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Filipino"

        n += 1
        Language_codes(n).ShortL = "fra"
        Language_codes(n).LongL = "fr-FR"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "French"

        n += 1
        Language_codes(n).ShortL = "guj"
        Language_codes(n).LongL = "gu-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Gujarati"

        n += 1
        Language_codes(n).ShortL = "hau"
        Language_codes(n).LongL = "ha-LATN-NG"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Hausa"

        n += 1
        Language_codes(n).ShortL = "heb"
        Language_codes(n).LongL = "he-IL"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Hebrew"

        n += 1
        Language_codes(n).ShortL = "hin"
        Language_codes(n).LongL = "hi-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Hindi (India)"

        n += 1
        Language_codes(n).ShortL = "hrv"
        Language_codes(n).LongL = "hr-HR"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Croatian"

        n += 1
        Language_codes(n).ShortL = "hun"
        Language_codes(n).LongL = "hu-HU"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Hungarian"

        n += 1
        Language_codes(n).ShortL = "hye"
        Language_codes(n).LongL = "hy-AM"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Armenian"

        n += 1
        Language_codes(n).ShortL = "ibo"
        Language_codes(n).LongL = "ig-NG"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Igbo"

        n += 1
        Language_codes(n).ShortL = "ind"
        Language_codes(n).LongL = "id-ID"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Indonesian"

        n += 1
        Language_codes(n).ShortL = "ire"
        Language_codes(n).LongL = "ga-IE"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Irish"

        n += 1
        Language_codes(n).ShortL = "isl"
        Language_codes(n).LongL = "is-IS"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Icelandic"

        n += 1
        Language_codes(n).ShortL = "ita"
        Language_codes(n).LongL = "it-IT"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Italian"

        n += 1
        Language_codes(n).ShortL = "iuk"
        Language_codes(n).LongL = "iu-LATN-CA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Inuktitut"

        n += 1
        Language_codes(n).ShortL = "jpn"
        Language_codes(n).LongL = "ja-JP"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Japanese"

        n += 1
        Language_codes(n).ShortL = "kat"
        Language_codes(n).LongL = "ka-GE"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Georgian"

        n += 1
        Language_codes(n).ShortL = "kdi"
        Language_codes(n).LongL = "kn-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Kannada"

        n += 1
        Language_codes(n).ShortL = "khm"
        Language_codes(n).LongL = "km-KH"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Khmer"

        n += 1
        Language_codes(n).ShortL = "knk"
        Language_codes(n).LongL = "kok-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Konkani"

        n += 1
        Language_codes(n).ShortL = "kor"
        Language_codes(n).LongL = "ko-KR"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Korean"

        n += 1
        Language_codes(n).ShortL = "lth"
        Language_codes(n).LongL = "lt-LT"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Lithuanian"

        n += 1
        Language_codes(n).ShortL = "lvi"
        Language_codes(n).LongL = "lv-LV"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Latvian"

        n += 1
        Language_codes(n).ShortL = "mar"
        Language_codes(n).LongL = "mr-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Marathi"

        n += 1
        Language_codes(n).ShortL = "mki"
        Language_codes(n).LongL = "mk-MK"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Macedonian"

        n += 1
        Language_codes(n).ShortL = "mlt"
        Language_codes(n).LongL = "mt-MT"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Maltese"

        n += 1
        Language_codes(n).ShortL = "mri"
        Language_codes(n).LongL = "mi-NZ"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Maori"

        ' The two Malay entries share a language but differ in region; ms-BN is x86 only while
        ' ms-MY also has an x64 pack.
        n += 1
        Language_codes(n).ShortL = "msb"
        Language_codes(n).LongL = "ms-BN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Malay (Brunei Darussalam)"

        n += 1
        Language_codes(n).ShortL = "msl"
        Language_codes(n).LongL = "ms-MY"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Malay (Malaysia)"

        n += 1
        Language_codes(n).ShortL = "mym"
        Language_codes(n).LongL = "ml-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Malayalam"

        n += 1
        Language_codes(n).ShortL = "nep"
        Language_codes(n).LongL = "ne-NP"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Nepali"

        n += 1
        Language_codes(n).ShortL = "nld"
        Language_codes(n).LongL = "nl-NL"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Dutch"

        n += 1
        Language_codes(n).ShortL = "nor"
        Language_codes(n).LongL = "nb-NO"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Norwegian (Bokmål)"

        n += 1
        Language_codes(n).ShortL = "nso"
        Language_codes(n).LongL = "nso-ZA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Sesotho sa Leboa"

        n += 1
        Language_codes(n).ShortL = "ori"
        Language_codes(n).LongL = "or-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Oriya"

        n += 1
        Language_codes(n).ShortL = "pan"
        Language_codes(n).LongL = "pa-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Punjabi"

        n += 1
        Language_codes(n).ShortL = "plk"
        Language_codes(n).LongL = "pl-PL"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Polish"

        n += 1
        Language_codes(n).ShortL = "ptb"
        Language_codes(n).LongL = "pt-BR"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Portuguese (Brazilian)"

        n += 1
        Language_codes(n).ShortL = "ptg"
        Language_codes(n).LongL = "pt-PT"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Portuguese (Portugal)"

        n += 1
        Language_codes(n).ShortL = "rom"
        Language_codes(n).LongL = "ro-RO"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Romanian"

        n += 1
        Language_codes(n).ShortL = "rus"
        Language_codes(n).LongL = "ru-RU"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Russian"

        n += 1
        Language_codes(n).ShortL = "sin"
        Language_codes(n).LongL = "si-LK"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Sinhala"

        n += 1
        Language_codes(n).ShortL = "sky"
        Language_codes(n).LongL = "sk-SK"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Slovak"

        n += 1
        Language_codes(n).ShortL = "slv"
        Language_codes(n).LongL = "sl-SI"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Slovenian"

        n += 1
        Language_codes(n).ShortL = "sqi"
        Language_codes(n).LongL = "sq-AL"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Albanian"

        n += 1
        ' Serbian (Latin) is marked for both architectures, while Serbian (Cyrillic) at index 9 is
        ' x86 only, so script variants of one language can differ in is_x64.
        Language_codes(n).ShortL = "srl"
        Language_codes(n).LongL = "sr-LATN-CS"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Serbian (Latin)"

        n += 1
        Language_codes(n).ShortL = "sve"
        Language_codes(n).LongL = "sv-SE"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Swedish"

        n += 1
        Language_codes(n).ShortL = "swk"
        Language_codes(n).LongL = "sw-KE"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "KiSwahili"

        n += 1
        Language_codes(n).ShortL = "tam"
        Language_codes(n).LongL = "ta-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Tamil"

        n += 1
        Language_codes(n).ShortL = "tel"
        Language_codes(n).LongL = "te-IN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Telugu"

        n += 1
        Language_codes(n).ShortL = "tha"
        Language_codes(n).LongL = "th-TH"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Thai"

        n += 1
        Language_codes(n).ShortL = "trk"
        Language_codes(n).LongL = "tr-TR"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Turkish"

        n += 1
        Language_codes(n).ShortL = "tsn"
        Language_codes(n).LongL = "tn-ZA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Setswana"

        n += 1
        Language_codes(n).ShortL = "ukr"
        Language_codes(n).LongL = "uk-UA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Ukrainian"

        n += 1
        Language_codes(n).ShortL = "urd"
        Language_codes(n).LongL = "ur-PK"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Urdu"

        n += 1
        Language_codes(n).ShortL = "vit"
        Language_codes(n).LongL = "vi-VN"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Vietnamese"

        n += 1
        Language_codes(n).ShortL = "xho"
        Language_codes(n).LongL = "xh-ZA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "isiXhosa"

        n += 1
        Language_codes(n).ShortL = "yor"
        Language_codes(n).LongL = "yo-NG"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "Yoruba"

        n += 1
        Language_codes(n).ShortL = "zhh"
        Language_codes(n).LongL = "zh-HK"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = True
        Language_codes(n).LongName = "Chinese (Hong Kong)"

        n += 1
        Language_codes(n).ShortL = "zul"
        Language_codes(n).LongL = "zu-ZA"
        Language_codes(n).is_x86 = True
        Language_codes(n).is_x64 = False
        Language_codes(n).LongName = "isiZulu"
        ' n is 92 at this point, so Number_of_Language_Codes counts the whole table, while
        ' Number_of_LIPPacks stays 14; code using both ranges should loop 1 To 14 and 15 To 92 to
        ' keep the groups apart.
        Number_of_Language_Codes = n
    End Sub

    ''' <summary>
    ''' Appends a culture tag to Language_installed unless a slot with the same LongL already
    ''' exists. The match ignores do_not_show, so a language hidden by Remove_language_if_exists is
    ''' not appended again and stays hidden.
    ''' </summary>
    Public Sub Add_language_if_not_exists(ByVal Language As String)
        Dim n As Integer
        For n = 1 To Number_of_Language_installed 'i.e. an install without files will not add again
            ' A linear scan over filled slots only; with Number_of_Language_installed at 0 the
            ' loop body does not run and the tag is always appended.
            If Language_installed(n).LongL = Language Then Exit Sub
        Next
        ' The two flags are set only on a first add, because a duplicate has already left the sub
        ' at the scan above.
        If Language = "it-IT" Then Language_it_IT_is_installed = True
        If Language = "de-DE" Then Language_de_DE_is_installed = True
        ' The counter is raised before the write, so the new tag lands at the next 1-based slot;
        ' for example with 3 installed the tag goes to index 4 and the count becomes 4.
        Number_of_Language_installed += 1
        Language_installed(Number_of_Language_installed).LongL = Language
    End Sub

    ''' <summary>
    ''' Same append-if-absent rule as Add_language_if_not_exists, but on the separate
    ''' IE11_Language_installed array and its own counter, and without setting any language flags.
    ''' </summary>
    Public Sub Add_IE11_language_if_not_exists(ByVal Language As String)
        Dim n As Integer
        For n = 1 To IE11_Number_of_Language_installed 'i.e. an install without files will not add again
            If IE11_Language_installed(n).LongL = Language Then Exit Sub
        Next
        ' Raises the count first, then writes, so slot numbers stay 1-based and match the count.
        IE11_Number_of_Language_installed += 1
        IE11_Language_installed(IE11_Number_of_Language_installed).LongL = Language
    End Sub

    ''' <summary>
    ''' Hides a language by marking its slot rather than removing it: the slot and
    ''' Number_of_Language_installed stay unchanged, so indexes held elsewhere remain valid.
    ''' </summary>
    Public Sub Remove_language_if_exists(ByVal Language As String)
        Dim n As Integer
        For n = 1 To Number_of_Language_installed
            If Language_installed(n).LongL = Language Then Exit For
        Next
        ' After a VB For loop runs to completion, n equals the limit plus one, which is how "not
        ' found" is detected; with 5 installed and no match, n is 6 and the sub exits. With an
        ' empty list, n is 1, which also equals 0 + 1.
        If n = Number_of_Language_installed + 1 Then Exit Sub
        ' Only the first matching slot is marked; any later slot with the same tag keeps its
        ' do_not_show value.
        Language_installed(n).do_not_show = True
    End Sub

    ''' <summary>
    ''' Returns True as soon as any package in slots 1 to DataLines has a State containing "PENDING"
    ''' in any letter case; for example "Install Pending" matches. With DataLines of 0 the loop does
    ''' not run and the result is False.
    ''' </summary>
    Public Function Check_for_pending_updates(ByRef Pack() As Package, ByVal DataLines As Integer) As Boolean
        Dim i As Integer
        For i = 1 To DataLines
            ' ToUpper makes the test case-insensitive; a State left as Nothing in a checked slot
            ' would raise NullReferenceException here.
            If Pack(i).State.ToUpper.Contains("PENDING") Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Walks the first Datalines entries of the module-level PackInput array and looks each one up
    ''' in PackRef, restricted to slots 1 to DataLinesRef. The two counts bound different arrays, so
    ''' Datalines must not exceed the filled part of PackInput.
    ''' </summary>
    Public Sub Check_version_status_of_pack(ByRef PackRef() As Package, ByVal DataLinesRef As Integer, ByVal Datalines As Integer)
        Dim i As Integer
        Dim nResult As Long
        Dim Found_Version As Long
        Dim Status As Long
        For i = 1 To Datalines
            ' Math.Abs makes the lookup use the KB number without its sign, so an entry stored as
            ' -123456 is searched as 123456. The search range 1 to DataLinesRef is passed on each
            ' call, so every entry searches the whole reference list.
            nResult = FindFirst(Math.Abs(PackInput(i).KB), PackInput(i).Name, "nocheck", "nocheck", PackRef, 1, DataLinesRef, Found_Version, Status)
            Select Case Status
                Case 0 'Pack is completely ok
                Case 1 'Hotfix is ok but more recent cu
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Returns the product version of a file in system32, either on the running system or under a
    ''' disc image root chosen by the module-level DVD_Image flag. Full_FileName receives the path
    ''' that was checked, even when the file does not exist, so callers can report it.
    ''' </summary>
    Public Function GetFileVersion(ByVal filename As String, ByVal DVD_Path As String, ByRef Full_FileName As String) As Version
        Dim tmp_Version As Version
        Dim buf_DVD_Path As String = DVD_Path
        tmp_Version.Major = 0
        tmp_Version.Minor = 0
        tmp_Version.Build = 0
        tmp_Version.Revision = 0
        ' Without an image, the path is built from Environment.SystemDirectory, so the file name
        ' must be relative to system32, for example "x.dll".
        If DVD_Image = False Then
            Full_FileName = Environment.SystemDirectory & "\" & filename
        Else
            ' Quotes are stripped and a backslash added only when the path contains a quote; a
            ' path given without quotes is used as is and must already end in a backslash. For
            ' example """D:""" becomes D:\ and gives D:\windows\system32\x.dll, while D: without
            ' quotes gives D:windows\system32\x.dll.
            If buf_DVD_Path.Contains("""") = True Then
                buf_DVD_Path = buf_DVD_Path.Replace("""", "") & "\"
            End If
            Full_FileName = "" & buf_DVD_Path & "windows\system32\" & filename

        End If
        ' Checking existence first keeps FileVersionInfo.GetVersionInfo from being called on a
        ' missing path, which raises FileNotFoundException.
        If My.Computer.FileSystem.FileExists(Full_FileName) = False Then Return tmp_Version

        Dim oVersion As FileVersionInfo =
            FileVersionInfo.GetVersionInfo(Full_FileName)
        ' The version comes from ProductVersion, not FileVersion, and is parsed by
        ' VersionText_to_Version.
        tmp_Version = VersionText_to_Version(oVersion.ProductVersion)
        Return tmp_Version
    End Function

    ''' <summary>
    ''' Reports whether the current process token is in the built-in Administrators role. Under UAC,
    ''' a non-elevated process run by an administrator account gets False, so the result reflects
    ''' elevation rather than account membership alone.
    ''' </summary>
    Function HasUserAdminRights() As Boolean
        Try
            Dim user = WindowsIdentity.GetCurrent()
            Dim principal As WindowsPrincipal = New WindowsPrincipal(user)
            ' IsInRole checks the token held by this process, so the answer can change only when
            ' the process is started again with a different token.
            Return principal.IsInRole(WindowsBuiltInRole.Administrator)
        Catch ex As Exception
            ' Any failure while reading the identity is treated as "not an administrator", so
            ' callers never see an exception from this function.
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Writes the embedded CSVFileView resource as a file next to the current working directory,
    ''' because FileName is a relative path, and only when no file with that name exists there. An
    ''' existing file is kept whatever its content or size.
    ''' </summary>
    Private Sub Create_CSVFileView_if_not_exists()
        Dim FileName = "CSVFileView.exe"
        ' The timestamp is a fixed literal applied after writing, so the extracted file always
        ' carries the same modification time instead of the time of extraction.
        Dim Timestamp = #6/21/2012 9:45:24 PM#
        ' The existence check makes repeated calls cheap and keeps an already extracted copy,
        ' including its timestamp, untouched.
        If My.Computer.FileSystem.FileExists(FileName) Then Exit Sub
        ' The append argument False means any file present at write time is overwritten rather
        ' than extended, which matters only if one appears between the check and this write.
        My.Computer.FileSystem.WriteAllBytes(FileName, My.Resources.CSVFileView, False)
        ' Setting LastWriteTime through GetFileInfo changes the file on disk at once; it needs
        ' write access to the file, like the write above.
        My.Computer.FileSystem.GetFileInfo(FileName).LastWriteTime = Timestamp
    End Sub

End Module
