/*
 * Reads the table of contents from the first line of a Bible text file: one CContent per book,
 * with its name, a number and the byte offset where it starts. The first comma-separated field
 * picks the format. An HB12 or HB12Q header lists names and numbers only, so MakeIndex supplies
 * the offsets from a companion .idx file, building that file by scanning the text if it is absent.
 * Any other header is read as HB10, which carries the offsets inline. HB12Q also sets IsQuoted,
 * which CBook passes on to the line parser.
 */
using System;
using System.IO;
using System.Text;
using System.Collections;

namespace Bible
{
    public	class	CContents
    {
        private ArrayList list;
        public bool IsQuoted = false;

        public CContents()
        {
            this.list = new ArrayList();
        }

        public int Count
        {
            // Reports one less than the number of entries held: 66 entries give 65.
            get { return this.list.Count - 1; }
        }

        public CContent this[int index]
        {
            get{ return (CContent)this.list[index]; }
        }

        public bool Read( string file )
        {
            string	str = "";
            BibleVersion	flag = BibleVersion.None;

            try{
                Encoding	targetEncoding = Encoding.GetEncoding( "ks_c_5601-1987" );
                using( StreamReader	sr = new StreamReader( file, targetEncoding ) ){
			        str		= sr.ReadLine();
			        flag	= this.Make( str );
			        // For HB12, the result of MakeIndex decides success, so a missing or short
			        // index makes Read return false; exceptions thrown by MakeIndex land in the
			        // catch below.
			        if( flag == BibleVersion.HB12 )
				        flag	= this.MakeIndex( file );
                }
            }catch{
                return false;
            }
            // A header with fewer than three fields gives None.
            if( flag == BibleVersion.None )
                return false;
            return true;
        }

        private BibleVersion Make( string str )
        {
            this.Clear();

            string[]	mem = Brarevel.String.Split( ",", str );
            if( mem.Length < 3 )
                return BibleVersion.None;

            int		index = 0;
            // HB12 layout: the tag, two fields not read here, then name,number pairs from field 3
            // on.
            if( mem[0] == "HB12" || mem[0] == "HB12Q" )
            {
                if( mem[0] == "HB12Q" )
                    this.IsQuoted = true;
                else
                    this.IsQuoted = false;
                for( int i = 3 ; i < mem.Length ; i += 2 )
                {
			        CContent	aItem = new CContent();
			        aItem.Id	  = index;
			        aItem.Name	  = mem[i];
			        // An odd count of trailing fields makes mem[i + 1] run past the end, and a
			        // non-numeric number throws; either exception reaches Read's catch.
			        aItem.Number  = int.Parse( mem[i + 1] );
			        this.list.Add( aItem );
			        ++index;
                }
		        return BibleVersion.HB12;
            }

            this.IsQuoted = false;
            // HB10 layout: two leading fields, then name,position,number triples from field 2 on.
            for( int i = 2 ; i < mem.Length ; i += 3 )
            {
                CContent	aItem = new CContent();
                aItem.Id		= index;
                aItem.Name		= mem[i];
                aItem.Position	= long.Parse( mem[i + 1] );
                aItem.Number	= int.Parse( mem[i + 2] );
                this.list.Add( aItem );
                ++index;
            }
            return BibleVersion.HB10;
        }

        private BibleVersion MakeIndex( string file )
        {
            string		aStr = "";
            string[]	pos;
            string		str = "";
            string		path = file + ".idx";
            Encoding	targetEncoding = Encoding.GetEncoding( "ks_c_5601-1987" );

            // An existing index is used as it is, without checking it against the text.
            if( File.Exists( path ) == false ){
                try{
                    using( StreamReader	sr = new StreamReader( file, targetEncoding ) ){
		 	            str			= sr.ReadLine();
		 	            byte[]	buf = targetEncoding.GetBytes( str );
		 	            // Offsets count encoded bytes and assume each line ends with two bytes, a
		 	            // CR LF pair. The header line is counted here, so with a 50-byte header
		 	            // the second line starts at 52.
		 	            long	cnt = buf.Length + 2;
		 	            CLine	line = new CLine();
		 	            string	book = "";
		 	            while( (str = sr.ReadLine()) != null ) 
		 	            {
			 	            line.Make( str, false );
			 	            // An offset is recorded where the book text changes on verse 1:1,
			 	            // before this line's length is added, so it is the start of that line.
			 	            // Continuing the example, a new book on a 30-byte second line records
			 	            // 52, and cnt becomes 84.
			 	            if( book != line.Head.Book )
			 	            {
			 	                if( line.Head.Chapeter == 1 && line.Head.Line == 1 )
			 	                {
			 	                    aStr = aStr + "," + cnt;
			 	                }
			 	            }
			 	            book	= line.Head.Book;
			 	            buf		= targetEncoding.GetBytes( str );
			 	            cnt	   += buf.Length + 2;

		 	            }
		 	            // A final offset marks the end of the file.
		 	            aStr = aStr + "," + cnt;
		 	            sr.Close();
                    }
                    using( StreamWriter	ws = new StreamWriter( path, false, targetEncoding ) ){
		 	            ws.WriteLine( aStr );
		 	            ws.Close();
                    }
                }catch{
                    return BibleVersion.None;
                }
            }

            /// index
            if( File.Exists( path ) )
            {
                using( StreamReader	sr = new StreamReader( path, targetEncoding ) ){
			        str		= sr.ReadLine();
			        pos		= Brarevel.String.Split( ",", str );
			        // Fewer than three offsets counts as no index. Offsets are assigned to entries
			        // in order, one per entry; the closing end-of-file offset has no entry.
			        if( pos.Length >= 3 )
			        {
				        for( int i = 0 ; i < pos.Length && i < this.list.Count ; ++i )
				        {
					        CContent	item = this[i];
					        if( item != null )
						        item.Position = long.Parse( pos[i] );
				        }
				        return BibleVersion.HB12;
			        }
                }
            }
            return BibleVersion.None;
        }

        public void Clear()
        {
            if( this.list.Count > 0 )
                this.list.Clear();
        }
    }

    /// <summary>
    /// One book's entry; ToString makes list boxes show its name.
    /// </summary>
    public	class	CContent
    {
        private	int		id;
        private	string	name;
        private	long	position;
        private	int		number;

        public int Id
        {
            get { return id; }
            set { id = value; }
        }

        public string Name
        {
            get { return name; }
            set { name = value; }
        }

        public long Position
        {
            get { return position; }
            set { position = value; }
        }

        public int Number
        {
            get { return number; }
            set { number = value; }
        }

        public CContent()
        {
        }
        public override string ToString()
        {
            return name;
        }
    }
}
