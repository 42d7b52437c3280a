/*
 * Loads the published news list into static fields and hands out single items by index through ref
 * parameters. GetNews must run first, since GetNewsItem reads only the shared News list.
 */
using System;
using ZalvaNo.Platform;
using System.Runtime.InteropServices;
using ZalvaNo.Core;
using System.Windows.Forms;

namespace GarlaVik
{
    [ComVisible(false)]
    public class SNewsList
    {
        public static FENBEVOPublishNewsList News; //新闻
        public static int NewsCount;  // 新闻计数

        /// <summary>
        /// 得到新闻
        /// 使用时在登陆以后执行此方法。
        /// </summary>
        public static void GetNews()
        {
            if (News != null)
            {
                // The old list is cleared and the count reset first, so a reload that returns null
                // leaves NewsCount at zero.
                News.Clear();
                NewsCount = 0;
            }
            //读取新闻
            News = ConChildBizList<FENBEVOPublishNewsList, FENBEVOPublishNewsItem>.GetChildList("");
            if (News != null)
            {
                NewsCount = News.Count; //新闻数量
            }
        }

        /// <summary>
        /// 得到新闻的每一项，使用该方法之前应检查索引号个数是否在News数量以内.
        /// </summary>
        /// <param name="index">要得到的索引号</param>
        /// <param name="Title">标题</param>
        /// <param name="Content">内容</param>
        /// <param name="sDate">日期</param>
        /// <param name="publisher">发布者</param>
        /// <param name="Url">链接地址</param>
        public static void GetNewsItem(int index, ref string Title, ref string Content, ref string sDate, ref string publisher, ref string Url,ref string Remark)
        {
            // An index at or past Count leaves every ref argument holding the caller's own value.
            if (News != null && index < News.Count)
            {
                FENBEVOPublishNewsItem item = News[index];
                Title = item.Title;
                Content = item.Content;
                Remark = item.Remark;
                // A missing PublishDate gives null, not an empty string.
                sDate = item.PublishDate.HasValue ? (string)item.PublishDate.Value : null; 
                publisher = item.Publisher;
                Url = item.ConLink;
            }
        }
    }
}
