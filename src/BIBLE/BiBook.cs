/*
 * Plain data classes model a book as a named list of chapters, each numbered chapter holding a
 * list of verses whose numbers and text are strings. The classes are linked only through these
 * lists, and no constructor copies or checks the lists it receives.
 */
using System;
using System.Collections.Generic;

namespace bible
{
    [Serializable]
    public class BiVerse
    {
        public String VerseNo { get; set; }
        public String Verse { get; set; }

        /// <summary>
        /// The parameterless constructors let serializers create an instance and then set its
        /// properties.
        /// </summary>
        public BiVerse() { }

        public BiVerse(String verseNo, String verse) 
        { 
            VerseNo = verseNo; 
            Verse = verse;
        }
    }


    [Serializable]
    public class BiBook
    {
        public String BookName { get; set; }
        public List<BiChapter> Chapters { get; set; }

        public BiBook() { }
        
        public BiBook(String bookName, List<BiChapter> chapters)
        {
            BookName = bookName;
            Chapters = chapters;
        }
    }
    [Serializable]
    public class BiChapter
    {
        public int ChapterNo { get; set; }
        public List<BiVerse> Verses { get; set; }

        public BiChapter() { }

        public BiChapter(int chapterNo, List<BiVerse> verses)
        {
            ChapterNo = chapterNo; 
            Verses = verses;
        }

        /// <summary>
        /// Verses stays null here, so a caller must assign a list before adding verses.
        /// </summary>
        public BiChapter(int chapterNo)
        {
            ChapterNo = chapterNo;
        }

    }

    /// <summary>
    /// Same shape as BiVerse plus Vir, but internal and not marked Serializable.
    /// </summary>
    class BiVerseCopy
    {
        public String VerseNo { get; set; }
        public String Verse { get; set; }
        public String Vir { get; set; } 

        public BiVerseCopy() { }

        public BiVerseCopy(String verseNo, String verse, String vir)
        {
            VerseNo = verseNo;
            Verse = verse;
            Vir = vir;
        }
    }
}
