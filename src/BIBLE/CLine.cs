/*
 * Parses one line of Bible text into a CLineHead holding book, chapter and verse, and a display
 * body that begins with the verse in parentheses. Make returns false when the line has fewer than
 * two tokens or the head does not parse. For quoted texts it also strips the outer quotes and
 * collapses doubled quotes.
 */
using System;

namespace Bible
{
    public class CLine
    {
        private CLineHead	head;
        private string		body;

        public CLineHead Head
        {
            get { return head; }
        }

        public string Body
        {
            get { return body; }
        }

        public CLine()
        {
            head = new CLineHead();
        }

        public bool Make( string str, bool is_quoted )
        {
            string[]	mem = Brarevel.String.Split( " \t", str );

            if( mem.Length >= 2 )
            {
                string	tmp;

                string	temp	= mem[0];
                // A first token shorter than three characters is joined with the next token. For
                // "Ge 1:1 In the beginning" the head text is "Ge 1:1" and the body starts at the
                // third token, while "Gen1:1 In the beginning" uses only the first token.
                if( mem[0].Length < 3 )
                    temp	= mem[0] + " " + mem[1];

                if( head.Make( temp ) == false )
                    return false;

                // For verse 1 the body becomes "(1) In the beginning".
                tmp		= "(" + head.Line + ")";
                int	flag;
                flag	= 1;
                if( mem[0].Length < 3 )
                    flag	= 2;

                this.body	= "";
                for( int i = flag ; i < mem.Length ; ++i )
                    this.body	+= " " + mem[i];

                string	src;
                src	= this.body.Trim();
                if( is_quoted)
                {
                    string	dst;
                    dst	= "";
                    // Only a body of at least three characters wrapped in quotes is changed; any
                    // other body is kept as it is.
                    if( src.Length >= 3 && src[0] == '"' && src[src.Length - 1] == '"' ) 
                    {
                        dst	= src.Substring( 1, src.Length - 2 );
				        char	prev	= ' ';
				        src	= "";
				        foreach( char ch in dst.ToCharArray() )
				        {
				            // Keeps every character except a quote directly after another quote,
				            // so a""b inside the outer quotes becomes a"b.
				            if( ch != '"' || ch != prev )
				            {
					            src	+= ch;
				            }
				            prev	= ch;
				        }
                    }
                }
                this.body	= tmp + " " + src;
                return true;
            }

            return false;
        }
    }
}
