using System;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 操作类型
    /// </summary>
    [Serializable]
    public enum OperateType
    {
        /// <summary>
        /// 更新
        /// </summary>
        Update,
        /// <summary>
        /// 添加新文件
        /// </summary>
        Add, 
        /// <summary>
        /// 删除
        /// </summary>
        Del,
        /// <summary>
        /// 启动执行
        /// </summary>
        Run,
    }
}
