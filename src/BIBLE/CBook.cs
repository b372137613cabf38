/*
 * Holds the path of one Bible text file and reads from it. GetContents loads the table of contents
 * and records whether verses are quoted, and GetChapter then reads one chapter between two book
 * offsets; GetContents must run first, since GetChapter passes on the quoting flag it sets.
 */
using System.IO;

namespace Bible
{
    public class CBook
    {
        private string file;
        private CContents contents;
        private CChapter chapter;

        public string File
        {
            get { return file; }
            set { file = value; }
        }

        public CContents Contents
        {
            get { return contents; }
        }

        public CChapter Chapter
        {
            get { return chapter; }
        }

        /// <summary>
        /// Copied from contents by GetContents; stays false until then.
        /// </summary>
        private bool IsQuoted = false;

        public CBook()
        {
            contents = new CContents();
            chapter = new CChapter();
        }

        public bool GetContents()
        {
            bool result = contents.Read( file );
            this.IsQuoted = contents.IsQuoted;
            return result;
        }

        /// <summary>
        /// book1 and book2 are byte offsets bounding one book in the file, and total is the number
        /// of chapters that span is divided into; the result is left in Chapter.Lines.
        /// </summary>
        public void GetChapter( long book1, long book2, int chapter_num, int total )
        {
            chapter.Read( file, book1, book2, chapter_num, total, this.IsQuoted );
        }

    }
}
