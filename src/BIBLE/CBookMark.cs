/*
 * Holds bookmarks and saves them to a text file. CBookMark is one position with a display name.
 * CBookMarks keeps bookmarks in an ArrayList for order and in a Hashtable keyed by name for
 * lookup, and Add, Insert, Remove and Clear update both. Read appends the lines of bible_mark.ini,
 * one bookmark per line as a name and five comma-separated integers, and Write rewrites the file
 * in the same layout. The collection is its own enumerator, so every foreach over it shares one
 * position.
 */
using System;
using System.IO;
using System.Text;
using System.Collections;

namespace Bible
{
	/// <summary>
	/// Summary description for CBookMark.
	/// </summary>
	public class CBookMark
	{
        public string Name = "Noname";
		public int	Version = 0;
		public int	Test = 0;
		public int	Book = 0;
		public int	Chapter = 0;
		public int	Line = 0;

		public CBookMark()
		{
        }
        /// <summary>
        /// List boxes show an item by its ToString, so bookmarks appear by Name.
        /// </summary>
        public override string ToString()
        {
            return Name;
        }
    }

	/// <summary>
	/// Summary description for CBookMarks.
	/// </summary>
	public class CBookMarks : IEnumerator, IEnumerable
	{
        private ArrayList list;
        private Hashtable table;

        /// <summary>
        /// Setting by index replaces the list slot only; the name table keeps its old entry.
        /// </summary>
        public CBookMark this[int index]
        {
            get{ return (CBookMark)list[index]; }
            set{ list[index] = value; }
        }
        /// <summary>
        /// Setting by name changes only the name table, so a bookmark stored this way is never
        /// enumerated or written.
        /// </summary>
        public CBookMark this[string name]
        {
            get{ return (CBookMark)table[name]; }
            set{ table[name] = value; }
        }

        private string FileName = "bible_mark.ini";
        private int index = -1;

		public CBookMarks()
		{
			list	= new ArrayList();
			table	= new Hashtable();
        }
        public bool Read()
        {
            try{
                CBookMark	mark;
                string[]	mem;
                string		str;
                // The same code page every file in this code is read and written with.
                Encoding	targetEncoding = Encoding.GetEncoding( "ks_c_5601-1987" );
                using( StreamReader	sr = new StreamReader( this.FileName, targetEncoding ) ){
                    while( (str = sr.ReadLine()) != null )
                    {
                        mem = Brarevel.String.Split( ",", str );
                        // Lines with fewer than six fields are skipped, and fields past the sixth
                        // are ignored.
                        if( mem.Length < 6 )
                            continue;
                        mark = new CBookMark();
                        mark.Name	= mem[0];
                        mark.Version =Brarevel.String.CheckInt( mem[1] );
                        mark.Test	= Brarevel.String.CheckInt( mem[2] );
                        mark.Book	= Brarevel.String.CheckInt( mem[3] );
                        mark.Chapter= Brarevel.String.CheckInt( mem[4] );
                        mark.Line	= Brarevel.String.CheckInt( mem[5] );
                        // Read does not clear first, and Add throws on a name already present. A
                        // second Read, or a file with a repeated name, therefore ends in the
                        // catch: Read returns false and keeps the bookmarks added before that
                        // line.
                        this.Add( mark );
                    }
                    sr.Close();
                }
           }catch{
		        return false;
           }
            return true;
        }
        public void Write()
        {
            string	aStr = "";
            try{ 
                Encoding	targetEncoding = Encoding.GetEncoding( "ks_c_5601-1987" );
                // Opened with append false, so the file is replaced; any error is swallowed and
                // may leave the file partly written.
                StreamWriter	sw = new StreamWriter( this.FileName, false, targetEncoding );
                foreach( CBookMark item in this )
                {
                    aStr = item.Name + "," + item.Version + "," + item.Test + "," + item.Book + "," + item.Chapter + "," + item.Line;
                    sw.WriteLine( aStr );
                }
                sw.Close();
            }catch{
            }
            return;
        }
        #region "Code for IEnumerator"
        public bool MoveNext()
        {
            // Advances the shared index and returns false once it passes the last item.
            return ( ( ++index ) < this.list.Count );
        }
        public void Reset()
        {
            index = -1;
        }
        public Object Current
        {
            get
            {
                // -1 means MoveNext has not been called since the last Reset.
                if( -1 == index )
                {
                    throw new InvalidOperationException( "Use MoveNext before calling Current" );
                }
                if( index < this.list.Count )
                    return this.list[index];
                else
                    return null;
            }
        }
        public IEnumerator GetEnumerator()
        {
            // Need to reset the iterators when the enumerator is requested
            // for a retry in case an earlier foreach dit not reach the end
            // of the list, Current could be pointing somewhere near the end.
            Reset();
            return (IEnumerator)this;
        }
        public int Count
        {
            get{ return this.list.Count; }
        }
        #endregion
        
        /// <summary>
        /// Hashtable.Add throws ArgumentException for a name already present. Because the list is
        /// changed first, the list then holds the bookmark while the table does not.
        /// </summary>
        public void Add( CBookMark obj )
        {
            list.Add( obj );
            table.Add( obj.Name, obj );
        }
        public void Insert( int index, CBookMark obj )
        {
            list.Insert( index, obj );
            table.Add( obj.Name, obj );
        }
        /// <summary>
        /// The table is keyed by the name at the time of Add, so a Name changed after adding leaves
        /// the old key in the table.
        /// </summary>
        public void Remove( CBookMark obj )
        {
            list.Remove( obj );
            table.Remove( obj.Name );
        }
        public void Clear()
        {
            list.Clear();
            table.Clear();
        }
        /// <summary>
        /// Compares by reference, as CBookMark does not override Equals.
        /// </summary>
        public int IndexOf( CBookMark obj )
        {
            return list.IndexOf( obj );
        }
    }
}
