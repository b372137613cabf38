/*
 * Loads Bible text editions from serialized files on demand and caches each one for the rest of
 * the process. Each static property owns one private backing field and one file under the data
 * folder. On first read it deserializes that file into a Testament with BinaryFormatter and stores
 * the result. If loading throws, it shows a modal error dialog and returns null. The properties
 * share no state with each other, so they can be read in any order, and reading one never loads
 * another.
 */
using System;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;
using System.Windows.Forms;

namespace bible
{
    /// <summary>
    /// Holds only static members, so every caller in the process sees the same cached editions.
    /// Nothing in this class ever sets a backing field back to null, so a loaded edition stays in
    /// memory until the process ends.
    /// </summary>
    public class Util
    {
        /// <summary>
        /// Backing caches, one for each property below. A null value means the edition has not been
        /// read yet or its last load failed. Either way, the next read of the matching property
        /// tries the file again.
        /// </summary>
        private static Testament _tsOld;
        private static Testament _tsNew;
        private static Testament _tsOldYCUV;
        private static Testament _tsNewYCUV;
        private static Testament _tsOldNVS;
        private static Testament _tsNewNVS;
        private static Testament _tsNewCSV;
        private static Testament _tsOldNET;
        private static Testament _tsNewNET;
        private static Testament _tsOldCNET;
        private static Testament _tsNewCNET;
        private static Testament _tsOldLZZ;
        private static Testament _tsNewLZZ;
        private static Testament _tsOldXDYB;
        private static Testament _tsNewXDYB;
        private static Testament _tsOldMLSJ;
        private static Testament _tsNewMLSJ;
        /// <summary>
        /// A single cache with no Old/New partner, unlike most fields here; its getter reads one
        /// file with a bt prefix instead of a bo/bn pair.
        /// </summary>
        private static Testament _tsCJ;
        private static Testament _tsOldMLSJ_a;
        private static Testament _tsNewMLSJ_a;
        private static Testament _tsOldMRP;
        private static Testament _tsNewMRP;
        private static Testament _tsOldYCUV_NO;
        private static Testament _tsNewYCUV_NO;
        private static Testament _tsOldLXX;
        /// <summary>
        /// Two separate caches for two distinct files, LxxCJ.bil and LxxCJ_2.bil. Loading one does
        /// not fill the other.
        /// </summary>
        private static Testament _tsLXXcj;
        private static Testament _tsLXXcj_2;
        private static Testament _tsOldXDB;
        private static Testament _tsNewXDB;
        /// <summary>
        /// Lazily loads the edition stored in data/BiOldT.bil. The first read deserializes the file
        /// into _tsOld; later reads return that same object without touching the disk. On any
        /// failure, the caller gets null and should check for it.
        /// </summary>
        public static Testament tsOld
        {
            get
            {
                // This test is the whole cache. It is true both before the first load and after a
                // failed one, so a missing file is retried on every access rather than remembered
                // as a failure.
                if (Util._tsOld == null)
                {
                    try
                    {
                        // The relative path resolves against the process's current working
                        // directory, not necessarily the executable's folder. FileMode.Open throws
                        // if the file or the data folder is absent, and the catch below handles
                        // that. FileShare.Read lets other readers open the same file at the same
                        // time.
                        using (FileStream fileStream = new FileStream("data/BiOldT.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            // A fresh formatter is built for each load and dropped afterwards; no
                            // serializer state carries from one property or call to the next.
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            // The field is assigned only after both Deserialize and the cast
                            // succeed. A corrupt file, or one holding some other type, throws
                            // SerializationException or InvalidCastException first and leaves the
                            // field null.
                            Util._tsOld = (Testament)binaryFormatter.Deserialize(fileStream);
                            // Close and Dispose are only reached on success; the using block closes
                            // the stream when loading throws. Dispose after Close has no further
                            // effect on a FileStream.
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        // Catches every exception from opening, reading, deserializing or casting,
                        // and shows an OK-only dialog with a stop icon. MessageBox.Show blocks
                        // until the user closes it. Execution then falls through to the return, so
                        // the caller gets null instead of an exception.
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                // Returns the cached edition, or null if this call's load failed.
                return Util._tsOld;
            }
        }
        /// <summary>
        /// Loads data/BiNewT.bil into its own cache. The file shares the capitalised Bi prefix with
        /// tsOld, while the other pairs below use lowercase bo and bn.
        /// </summary>
        public static Testament tsNew
        {
            get
            {
                // Independent of tsOld: a failed or successful load of one leaves the other's
                // field untouched, so one half can be available while the other is null.
                if (Util._tsNew == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/BiNewT.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNew = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                // Returns null after a failure, just like tsOld. Callers that use both halves must
                // check each one separately.
                return Util._tsNew;
            }
        }
        /// <summary>
        /// Reads data/boYCUVS.bil. The file name carries an extra S that the property name does
        /// not. The _NO variant further down reads boYCUVS_NO.bil into a different field, so the
        /// two never share a cache.
        /// </summary>
        public static Testament tsOldYCUV
        {
            get
            {
                // Worked trace with the file missing: call one fails to open it, shows the dialog
                // and returns null. Call two finds the field still null, retries and shows the
                // dialog again. After the file appears, call three loads it, and call four returns
                // the cached object.
                if (Util._tsOldYCUV == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boYCUVS.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldYCUV = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldYCUV;
            }
        }
        /// <summary>
        /// New-side partner of tsOldYCUV, read from data/bnYCUVS.bil. The bo/bn prefix in the file
        /// name is the only thing that tells the two halves apart on disk.
        /// </summary>
        public static Testament tsNewYCUV
        {
            get
            {
                if (Util._tsNewYCUV == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnYCUVS.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            // On success, the object stored here is the one every later caller
                            // receives. Changes a caller makes to it are seen by all other users
                            // of tsNewYCUV.
                            Util._tsNewYCUV = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewYCUV;
            }
        }
        /// <summary>
        /// Reads data/boNVS.bil into _tsOldNVS with the same load-once, retry-on-failure pattern as
        /// the properties above.
        /// </summary>
        public static Testament tsOldNVS
        {
            get
            {
                if (Util._tsOldNVS == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boNVS.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldNVS = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldNVS;
            }
        }
        /// <summary>
        /// Reads data/bnNVS.bil. It pairs with tsOldNVS by name only; no code here ties the two
        /// loads together.
        /// </summary>
        public static Testament tsNewNVS
        {
            get
            {
                if (Util._tsNewNVS == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnNVS.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewNVS = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewNVS;
            }
        }
        /// <summary>
        /// Only a New-side property exists for this edition. There is no matching Old field or
        /// getter, so code that picks an edition by pair has no Old half to request here.
        /// </summary>
        public static Testament tsNewCSV
        {
            get
            {
                if (Util._tsNewCSV == null)
                {
                    try
                    {
                        // Reads data/bnCSV.bil. A missing file produces the same dialog text as
                        // every other edition, so the message does not say which file failed.
                        using (FileStream fileStream = new FileStream("data/bnCSV.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewCSV = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewCSV;
            }
        }
        /// <summary>
        /// Reads data/boNET.bil. It is distinct from the CNET properties below, which read
        /// boCNET.bil into a separate field.
        /// </summary>
        public static Testament tsOldNET
        {
            get
            {
                if (Util._tsOldNET == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boNET.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldNET = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldNET;
            }
        }
        /// <summary>
        /// Reads data/bnNET.bil into _tsNewNET.
        /// </summary>
        public static Testament tsNewNET
        {
            get
            {
                if (Util._tsNewNET == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnNET.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewNET = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewNET;
            }
        }
        /// <summary>
        /// Reads data/boCNET.bil. Its cache is separate from tsOldNET, so each edition stays
        /// resident once loaded, and both can be held at once.
        /// </summary>
        public static Testament tsOldCNET
        {
            get
            {
                if (Util._tsOldCNET == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boCNET.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldCNET = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldCNET;
            }
        }
        /// <summary>
        /// Reads data/bnCNET.bil, the New-side partner of tsOldCNET.
        /// </summary>
        public static Testament tsNewCNET
        {
            get
            {
                if (Util._tsNewCNET == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnCNET.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewCNET = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewCNET;
            }
        }
        /// <summary>
        /// Reads data/boLZZ.bil into _tsOldLZZ; a failure returns null and leaves the field ready
        /// for a retry.
        /// </summary>
        public static Testament tsOldLZZ
        {
            get
            {
                if (Util._tsOldLZZ == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boLZZ.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldLZZ = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldLZZ;
            }
        }
        /// <summary>
        /// Reads data/bnLZZ.bil into _tsNewLZZ.
        /// </summary>
        public static Testament tsNewLZZ
        {
            get
            {
                if (Util._tsNewLZZ == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnLZZ.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewLZZ = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewLZZ;
            }
        }
        /// <summary>
        /// Reads data/boXDYB.bil. It is not the same as the XDB properties near the end of the
        /// class, which read boXDB.bil into another field.
        /// </summary>
        public static Testament tsOldXDYB
        {
            get
            {
                if (Util._tsOldXDYB == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boXDYB.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldXDYB = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldXDYB;
            }
        }
        /// <summary>
        /// Reads data/bnXDYB.bil, the New-side partner of tsOldXDYB.
        /// </summary>
        public static Testament tsNewXDYB
        {
            get
            {
                if (Util._tsNewXDYB == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnXDYB.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewXDYB = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewXDYB;
            }
        }
        /// <summary>
        /// Reads data/boMLSJ.bil. The MLSJ_a properties read different files into their own fields,
        /// so loading one variant never satisfies the other.
        /// </summary>
        public static Testament tsOldMLSJ
        {
            get
            {
                if (Util._tsOldMLSJ == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boMLSJ.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldMLSJ = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldMLSJ;
            }
        }
        /// <summary>
        /// Reads data/bnMLSJ.bil into _tsNewMLSJ.
        /// </summary>
        public static Testament tsNewMLSJ
        {
            get
            {
                if (Util._tsNewMLSJ == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnMLSJ.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewMLSJ = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewMLSJ;
            }
        }
        /// <summary>
        /// Reads the single file data/btCJ.bil into _tsCJ. Its bt prefix differs from the bo/bn
        /// pairs, and no partner property exists.
        /// </summary>
        public static Testament tsCJ
        {
            get
            {
                if (Util._tsCJ == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/btCJ.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            // The cast to Testament applies here too: whatever the single file
                            // holds, it must deserialize to that type, or the catch shows the
                            // dialog and null is returned.
                            Util._tsCJ = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsCJ;
            }
        }
        /// <summary>
        /// Reads data/boMLSJ_a.bil. Because it has its own field, tsOldMLSJ and tsOldMLSJ_a can
        /// both be loaded and held in memory at the same time.
        /// </summary>
        public static Testament tsOldMLSJ_a
        {
            get
            {
                if (Util._tsOldMLSJ_a == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boMLSJ_a.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldMLSJ_a = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldMLSJ_a;
            }
        }
        /// <summary>
        /// Reads data/bnMLSJ_a.bil into _tsNewMLSJ_a, independent of tsNewMLSJ.
        /// </summary>
        public static Testament tsNewMLSJ_a
        {
            get
            {
                if (Util._tsNewMLSJ_a == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnMLSJ_a.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewMLSJ_a = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewMLSJ_a;
            }
        }
        /// <summary>
        /// Reads data/boMRP.bil into _tsOldMRP.
        /// </summary>
        public static Testament tsOldMRP
        {
            get
            {
                if (Util._tsOldMRP == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boMRP.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldMRP = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldMRP;
            }
        }
        /// <summary>
        /// Reads data/bnMRP.bil into _tsNewMRP.
        /// </summary>
        public static Testament tsNewMRP
        {
            get
            {
                if (Util._tsNewMRP == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnMRP.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewMRP = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewMRP;
            }
        }
        /// <summary>
        /// Reads data/boYCUVS_NO.bil into _tsOldYCUV_NO, separate from the cache behind tsOldYCUV.
        /// </summary>
        public static Testament tsOldYCUV_NO
        {
            get
            {
                if (Util._tsOldYCUV_NO == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boYCUVS_NO.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldYCUV_NO = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldYCUV_NO;
            }
        }
        /// <summary>
        /// Reads data/bnYCUVS_NO.bil into _tsNewYCUV_NO, separate from the cache behind tsNewYCUV.
        /// </summary>
        public static Testament tsNewYCUV_NO
        {
            get
            {
                if (Util._tsNewYCUV_NO == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnYCUVS_NO.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewYCUV_NO = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewYCUV_NO;
            }
        }
        /// <summary>
        /// Only an Old-side property exists for boLXX.bil. The related tsLXXcj and tsLXXcj_2 read
        /// differently named files without the bo prefix.
        /// </summary>
        public static Testament tsOldLXX
        {
            get
            {
                if (Util._tsOldLXX == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boLXX.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldLXX = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldLXX;
            }
        }
        /// <summary>
        /// Reads data/LxxCJ.bil, a name with neither the bo/bn nor the bt prefix. Renaming the file
        /// on disk without changing this path makes every read fail and show the dialog.
        /// </summary>
        public static Testament tsLXXcj
        {
            get
            {
                if (Util._tsLXXcj == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/LxxCJ.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsLXXcj = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsLXXcj;
            }
        }
        /// <summary>
        /// Reads data/LxxCJ_2.bil into _tsLXXcj_2, independent of tsLXXcj; either can load while
        /// the other fails.
        /// </summary>
        public static Testament tsLXXcj_2
        {
            get
            {
                if (Util._tsLXXcj_2 == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/LxxCJ_2.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsLXXcj_2 = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsLXXcj_2;
            }
        }
        /// <summary>
        /// Reads data/boXDB.bil into _tsOldXDB, which is not the cache behind tsOldXDYB.
        /// </summary>
        public static Testament tsOldXDB
        {
            get
            {
                if (Util._tsOldXDB == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/boXDB.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsOldXDB = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsOldXDB;
            }
        }
        /// <summary>
        /// Reads data/bnXDB.bil into _tsNewXDB. This is the last of the lazily cached editions, and
        /// it follows the same rules as the rest: load on first read, cache on success, and show a
        /// dialog and return null on failure.
        /// </summary>
        public static Testament tsNewXDB
        {
            get
            {
                if (Util._tsNewXDB == null)
                {
                    try
                    {
                        using (FileStream fileStream = new FileStream("data/bnXDB.bil", FileMode.Open, FileAccess.Read, FileShare.Read))
                        {
                            BinaryFormatter binaryFormatter = new BinaryFormatter();
                            Util._tsNewXDB = (Testament)binaryFormatter.Deserialize(fileStream);
                            fileStream.Close();
                            fileStream.Dispose();
                        }
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("抱歉，无法加载此版本的内容，请重试。如果仍然出错，请联系作者Ming_chen，联系方式support@contact.example", "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    }
                }
                return Util._tsNewXDB;
            }
        }
    }
}
