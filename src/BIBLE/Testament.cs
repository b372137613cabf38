using System;
using System.Collections.Generic;

namespace bible
{
    /// <summary>
    /// 新约或者旧约
    /// </summary>
    [Serializable]
    public class Testament
    {
        /// <summary>
        /// 约的名称
        /// </summary>
        public String TestamentName { get; set; }

        /// <summary>
        /// 一本书集合
        /// </summary>
        public List<BiBook> Books { get; set; }

        /// <summary>
        /// 构造方法
        /// </summary>
        public Testament()
        {
        }

        /// <summary>
        /// 构造方法
        /// </summary>
        /// <param name="testamentName">约的名称</param>
        /// <param name="books">书集合</param>
        public Testament(string testamentName, List<BiBook> books)
        {
            // The name is stored as given, including null.
            this.TestamentName = testamentName;
            // The caller's list itself is kept, so later changes to that list show here; null is
            // stored as is.
            this.Books = books;
        }
    }
}
