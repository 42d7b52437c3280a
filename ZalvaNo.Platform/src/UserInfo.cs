/*
 * A generic user base type and its sealed concrete type, neither adding members.
 */
using System;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
	[Serializable()]
	public class CustomUserInfo<T> : CustomCodeInfo<T>
	where T : CustomUserInfo<T>
	{

	}

	[Serializable()]
	public sealed class UserInfo : CustomUserInfo<UserInfo>
	{
	}
}
