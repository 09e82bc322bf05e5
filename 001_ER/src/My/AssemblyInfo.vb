' log4net の設定ファイル（実行ファイルと同じフォルダ）
<Assembly: log4net.Config.XmlConfigurator(ConfigFile:="log4net.config")>
