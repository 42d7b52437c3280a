using System;
using WCFNet;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
    /// <summary>
    /// 发布的新闻: one news item the platform publishes to the clients. The table that holds the
    /// news is not part of this program, so the list has no fetch of its own.
    /// </summary>
    [Serializable]
    public class FENBEVOPublishNewsItem : BaseInfoBiz<FENBEVOPublishNewsItem>
    {
        public string Title { get; set; }
        public string Content { get; set; }
        public string Remark { get; set; }
        public SmartDate? PublishDate { get; set; }
        public string Publisher { get; set; }
        public string ConLink { get; set; }
    }

    [Serializable]
    public class FENBEVOPublishNewsList : ConChildBizList<FENBEVOPublishNewsList, FENBEVOPublishNewsItem>
    {
    }
}
