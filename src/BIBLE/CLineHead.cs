/*
 * Splits a verse reference such as "Gen 3:16" into book text, chapter and verse. Make trims
 * spaces, digits and colons from both ends to get the book and requires it to encode to at least
 * two bytes. It then removes the book and reads the two numbers on either side of a single colon,
 * returning false otherwise, with Book already set.
 */
using System;
using System.Text;

namespace Bible
{
    public class CLineHead
    {
        private string	book;
        private int		chapter;
        private int		line;

        public string Book
        {
            get { return book; }
        }

        public int Chapeter
        {
            get { return chapter; }
        }

        public int Line
        {
            get { return line; }
        }
        
        public CLineHead( string str )
        {
            this.Make( str );
        }

        public CLineHead()
        {
        }

        public bool Make( string str )
        {
            string		aStr		= " 0123456789:";
            char[]	ch			= aStr.ToCharArray();
            book	= str.Trim( ch );
            Encoding	targetEncoding = Encoding.GetEncoding( "ks_c_5601-1987" );
            byte[]	buf = targetEncoding.GetBytes( book );
            if( buf.Length < 2 )
	            return false;

            string	tmp;
            // For "Gen 3:16" this leaves "  3:16", which splits into "  3" and "16" for chapter
            // and line.
            tmp	= str.Replace( book, " " );
            string[]	mem = Brarevel.String.Split( ":", tmp );
            if( mem.Length == 2 )
            {
                this.chapter = Brarevel.String.CheckInt( mem[0] );
                this.line	 = Brarevel.String.CheckInt( mem[1] );
                return true;
            }
            return false;
        }
    }
}
