/*
 * Reads the verses of one chapter from a Bible text file into Lines. Read first calls GetPosition
 * to estimate a byte offset at or before the chapter, probing chapter numbers with
 * GetChapterNumber. ReadChapter then seeks there and scans forward through the lines of that book,
 * keeping those of the wanted chapter. Each read opens the file afresh, and read errors are
 * swallowed, leaving whatever had been collected.
 */
using System.IO;
using System.Text;

namespace Bible
{
    public class CChapter
    {
        private string  body;
        public CLines Lines;

        public string Body
        {
            get { return body; }
        }

        public CChapter()
        {
            this.Lines = new CLines();
        }

        public void Read( string file, long book1, long book2, int chapter, int total, bool is_quoted )
        {
            long	pos;

            pos	= this.GetPosition( file, book1, book2, chapter, total );
            this.ReadChapter( file, pos, chapter, is_quoted );
        }

        public long GetPosition( string file, long book1, long book2, int chapter, int total )
        {
            // Chapter 1, a chapter beyond total, or an empty or reversed span all start at the
            // book's first byte.
            if( chapter == 1 || chapter > total || book1 >= book2 )
                return book1;

            // Assumes chapters of equal size: with book1 = 1000, book2 = 11000 and total = 10,
            // inter is 1000 and chapter 4 is first probed at 4000.
            long	inter = ( book2 - book1 ) / total;
            long	start = inter * ( chapter - 1 ) + book1;
            long	pos = start;
            int		chapt;

            // Steps back one chapter width at a time until the probed line is from an earlier
            // chapter. Continuing the example, if 4000 lands in chapter 3, pos becomes 3000 and is
            // returned, one step before the probe; if it lands in chapter 4, the next probe is at
            // 3000. Reaching book1 or below returns book1, and a failed probe gives 0, which also
            // ends the loop.
            while( true ){
                chapt	 = this.GetChapterNumber( file, pos );
                pos		-= inter;
	            if( pos <= book1 ) return book1;
	            if( chapt < chapter ) break;
            }
            return pos;
        }

        public int GetChapterNumber( string file, long position1 )
        {
            CLine	line = new CLine();
            string	body = "";
            int		chapt = 0;
                
            try{
                using( FileStream		fs = new FileStream( file, FileMode.OpenOrCreate, FileAccess.Read ) ){
                    Encoding		targetEncoding = Encoding.GetEncoding( "ks_c_5601-1987" );
                    using( StreamReader	sr = new StreamReader( fs, targetEncoding ) ){
                        // Seeking the base stream works because the reader has buffered nothing
                        // yet. The estimated offset may fall mid-line, so lines are read until one
                        // parses.
                        sr.BaseStream.Seek( position1, SeekOrigin.Begin );
                        while( true ){
                            // Peek gives a non-positive value at the end of the stream, ending the
                            // search.
                            if( sr.Peek() <= 0 )
                                break;
                            body = sr.ReadLine();
                            if( line.Make( body, false ) )
                                break;
                        }
                        // Stays 0 if no line parsed before the end of the file.
                        chapt	= line.Head.Chapeter;
                        sr.Close();
                    }
                    fs.Close();
                }
            }catch{
            }
            return chapt;
        }

        public void ReadChapter( string file, long position, int chapter, bool is_quoted )
        {
            CLine	line;
            string	str;
            string	book = "";
            int		flag = 0;
            body	= "";
            this.Lines.Clear();

            try{
                using( FileStream		fs = new FileStream( file, FileMode.OpenOrCreate, FileAccess.Read ) ){
                    Encoding		targetEncoding = Encoding.GetEncoding( "ks_c_5601-1987" );
                    using( StreamReader	sr = new StreamReader( fs, targetEncoding ) ){
                        flag = 0;
                        line = new CLine();
                        sr.BaseStream.Seek( position, SeekOrigin.Begin );
                        while( true ){
                            if( sr.Peek() <= 0 )
                                break;
                            str = sr.ReadLine();
                            if( line.Make( str, is_quoted ) )
                                break;
                        }
                        // The first parsed line fixes the book; the scan below ends as soon as a
                        // line's book text differs.
                        book = line.Head.Book;
                        if( chapter == line.Head.Chapeter )
                        {
		                    flag = 1;
		                    this.Lines.Add( line );
                        }
                        CLine newline;
                        while( (str = sr.ReadLine()) != null )
                        {
                            newline = new CLine();
                            newline.Make( str, is_quoted );
                            if( book != newline.Head.Book )
			                    break;
                            if( chapter == newline.Head.Chapeter )
                            {
		                        flag = 1;
		                        this.Lines.Add( newline );
                            }
                            // Once a line of the wanted chapter has been kept, the first line of
                            // another chapter ends the scan, so a chapter's lines must be
                            // contiguous.
                            if( flag == 1 && chapter != newline.Head.Chapeter)
			                    break;
                        }

                        sr.Close();
                    }
                    fs.Close();
                }
            }catch{
            }
            return;
        }
    }
}
